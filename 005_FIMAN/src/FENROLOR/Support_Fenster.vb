Imports FIMAN
Namespace Global.FENROLOR
Public Class Support_Fenster

    ''' <summary>
    ''' Escape also lands here via CancelButton; Close is needed when the form is shown modeless,
    ''' where DialogResult alone does not close it.
    ''' </summary>
    Private Sub roCommand6_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        ' Transparenz einstellen
        Opacity = Opacity_auslesen()

        '---------------------------------------------
        ' Formular
        '---------------------------------------------
        HintergrundAnpassungForm(Me, FormArt.Tablet)
        ' Replaces the designer's LightSteelBlue.
        Label1.ForeColor = Tablet_ForeColor_Hervorheben()
        '---------------------------------------------
        ' Buttons
        '---------------------------------------------
        Call ButtonAnpassung(btnAbbrechen, FormArt.Tablet, True)
        Call ButtonAnpassung(btnMailen, FormArt.Tablet, True)

    End Sub

    Private Sub roCommand5_Click(sender As System.Object, e As System.EventArgs) Handles btnMailen.Click
        Dim Empfaenger As String
        Dim Betreff As String
        Dim BodyText As String

        Betreff = "Support-Anforderung " & Space(1) & Format(Now(), "dd.MM.yyyy HH:mm")

        Empfaenger = "support@helpdesk.example"
        BodyText = ""

        ' Labels are padded to 16 characters so the values line up in a fixed-width font.
        BodyText = BodyText & "Produkt         : " & Text1.Text & NewLine()
        BodyText = BodyText & "Programm-Version: " & Text2.Text & NewLine()
        BodyText = BodyText & "Lizenznummer    : " & Text3.Text & NewLine()
        BodyText = BodyText & "Betriebssystem  : " & Text4.Text & NewLine()

        BodyText = BodyText & "Ansprechpartner : " & Text5.Text & NewLine()
        BodyText = BodyText & "Rufnummer       : " & Text6.Text & NewLine()
        BodyText = BodyText & "Telefax         : " & Text7.Text & NewLine()
        BodyText = BodyText & "eMail           : " & Text8.Text & NewLine()
        ' The description comes last and may span lines, so no newline follows it.
        BodyText = BodyText & "Beschreibung    : " & RichTextBox1.Text


        Dim uebergabe_direkt_senden As Boolean = True


        Mail_checken("Support-Meldung", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port,
                     FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender,
                     FIMANMail.GStr_eMail_AbsenderKennwort, Empfaenger, Betreff, BodyText, False)
        Me.Close()

    End Sub

    Private Sub Support_Fenster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Info_Zeile("INFO", "Support anfordern", "", False)

        Text1.Text = GMandant.ProgrammName & " " & GMandant.ProgrammNameZusatz & " " & GMandant.ProgrammNameVersionZusatz

        ' Version and date are fixed literals, not read from the assembly.
        Text2.Text = "24.04.22.2061" & " " & "22.04.2024"

        Dim _seriennummer As String
        ' If the FENROLOR key is missing, GetValue returns Nothing and CStr gives an empty string;
        ' the placeholder shows only when the key exists without SerienNummer.
        _seriennummer = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\FENROLOR", "SerienNummer", "keine Seriennummer"))
        Text3.Text = _seriennummer

        Text4.Text = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion

        Text5.Text = ""
        Text6.Text = ""
        Text7.Text = ""
        Text8.Text = ""

        RichTextBox1.Text = ""

        Me.HelpProvider1.SetHelpKeyword(CType(Me, System.Windows.Forms.Control), "OFFLINE_HILFE_Support")

    End Sub

    Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Support")

    End Sub

    ''' <summary>
    ''' FarbenFestlegen uses controls that InitializeComponent creates, so it must run after it.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

End Class
End Namespace
