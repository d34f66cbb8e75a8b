Public Class Mengen_Eingabe_Modul

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click

        ' The up-down control only allows 1 to 10000, so an accepted quantity is always above zero
        ' and stays distinct from the zero set on cancel.
        Eingabe.MENGE = Convert.ToDouble(Text1.Text)
        Eingabe.POS_NR = Text2.Text
        Close()

    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

        Eingabe.MENGE = 0 ' Nein wir wollen Zur Fibu nur wenn Menge größer Null
        FIMANParameter.GBoo_keine_Übernahme = False ' = keine Übernahme
        Close()

    End Sub

    Private Sub SSOption10_CheckedChanged(sender As Object, e As EventArgs) Handles SSOption10.CheckedChanged

        ' 0 and 1 are the codes Load maps back to the two options.
        Eingabe.KURZTEXT_KENNUNG = 0

    End Sub

    Private Sub SSOption11_CheckedChanged(sender As Object, e As EventArgs) Handles SSOption11.CheckedChanged

        Eingabe.KURZTEXT_KENNUNG = 1

    End Sub

    Public Sub FarbenFestlegen()

        DoubleBuffered = True
        Opacity = Opacity_auslesen

        HintergrundAnpassungForm(Me, FIMAN.FormArt.Eingabeformulare)
        SchriftanpassungenAlle(Me, FIMAN.FormArt.Eingabeformulare)
        ButtonAnpassung(btnUebernehmen, FIMAN.FormArt.Eingabeformulare, True)
        ButtonAnpassung(btnAbbrechen, FIMAN.FormArt.Eingabeformulare, True)
        TextBoxAnpassung(Text1, FIMAN.FormArt.Eingabeformulare)
        TextBoxAnpassung(Text2, FIMAN.FormArt.Eingabeformulare)

    End Sub

    Private Sub Mengen_Eingabe_Modul_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Bezeichnung1.Text = INIFile.Auslesen("WAREN_Zwischenspeicher", "Schluessel", "", 9)

        ' Any other code leaves both options unchecked.
        Select Case Eingabe.KURZTEXT_KENNUNG
            Case 0
                SSOption10.Checked = True
            Case 1
                SSOption11.Checked = True
        End Select

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_MengenEingabe")

    End Sub

    Public Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_MengenEingabe")

    End Sub

    ''' <summary>
    ''' Styling runs here after InitializeComponent, since it needs the controls to exist.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FarbenFestlegen()

    End Sub

End Class
