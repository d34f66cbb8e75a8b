Public Class Votum_melden_Form

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnTop_Click(sender As Object, e As EventArgs) Handles btnTop.Click
        'Fenster immer im Vordergrund setzen

        If Me.TopMost = True Then
            Me.TopMost = False
            btnTop.Text = My.Resources.SpracheRessource.strAutomatischImHintergrund
        Else
            Me.TopMost = True
            btnTop.Text = My.Resources.SpracheRessource.strAutomatischImVordergrund
        End If
        Dim wert As Integer
        ' Stored under the same section and key that the Load handler reads, so the state survives
        ' a restart.
        wert = INIFile.Schreiben("VotumMelden", "TopMost", Me.TopMost, 4)
    End Sub

    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        ' Clears only the institution; the other fields keep their values.
        txtInstitut.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the online web form in the hidden browser and submits it. The values are built first,
    ''' so a failed send leaves every field for another try.
    ''' </summary>
    Private Sub btnSendenOnline_Click(sender As Object, e As EventArgs) Handles btnSendenOnline.Click
        Dim DatumStand As String
        Dim DatumGueltig As String
        Dim Institut As String
        Dim Votum As String
        Dim WKN As String
        Dim Infos As String
        Dim ISIN As String
        ' Loads the internet paths first; the constant is used only when no address is configured.
        Internet_Modul.Internet_Pfade_laden()
        If FIMANMandant.GHomepage.VotumMelden = "" Then
            FIMANMandant.GHomepage.VotumMelden = Konstante.VotumMelden()
        End If

        ' The format uses literal dots, so the output does not depend on regional settings:
        ' two-digit day and month, four-digit year.
        DatumStand = CStr(Format(DTPickerStand.Value, "dd.MM.yyyy"))
        DatumGueltig = CStr(Format(DTPickerGueltig.Value, "dd.MM.yyyy"))
        Institut = HTML_Online_Wandler(txtInstitut.Text)
        Votum = HTML_Online_Wandler(txtVotum.Text)
        ' WKN and ISIN are passed unconverted, unlike the institution, rating and notes.
        WKN = txtWKN.Text
        Infos = HTML_Online_Wandler(RtbInhalt.Text)
        ISIN = txtISIN.Text

        ' Tests the converted values. WKN, ISIN and notes may stay empty.
        If DatumStand = "" Or Institut = "" Or Votum = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Information)
        Else

            Try
                webBrowser1.Navigate(New Uri(FIMANMandant.GHomepage.VotumMelden))
                ' Polls until the page has loaded. DoEvents lets the navigation proceed; without
                ' the wait the input fields below do not exist yet.
                While webBrowser1.ReadyState <> WebBrowserReadyState.Complete
                    System.Threading.Thread.Sleep(500)
                    Application_DoEvents()
                End While

                ' The ids must match the input names of the web form. A missing id throws and ends
                ' in the catch below.
                webBrowser1.Document.All("txtDatumStand").SetAttribute("value", DatumStand)
                webBrowser1.Document.All("txtDatumGueltig").SetAttribute("value", DatumGueltig)
                webBrowser1.Document.All("txtInstitut").SetAttribute("value", Institut)
                webBrowser1.Document.All("txtWKN").SetAttribute("value", WKN)
                webBrowser1.Document.All("txtISIN").SetAttribute("value", ISIN)
                webBrowser1.Document.All("txtVotum").SetAttribute("value", Votum)
                webBrowser1.Document.All("txtInfos").SetAttribute("value", Infos)

                ' Submits the first form on the page.
                webBrowser1.Document.Forms(0).InvokeMember("submit")
                Agenten_Speak("Votum", "Votum wurde gesendet", True, False, AgentenSpeakIcons.Erfolg)
                ' Reset only after a successful submit.
                Werte_zuruecksetzen()
            Catch ex As Exception
                MessageBox.Show("falsche Url.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Runs after success and failure alike.
            webBrowser1.Visible = False

        End If

    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Try
            Dim neueAktie As New FIMANAktienVotum
            neueAktie.DatumStand = DTPickerStand.Value
            neueAktie.DatumGueltig = DTPickerGueltig.Value
            neueAktie.WKN = txtWKN.Text
            neueAktie.ISIN = txtISIN.Text
            neueAktie.Institut = txtInstitut.Text
            neueAktie.Aktie_ID = 0
            neueAktie.Votum = txtVotum.Text
            neueAktie.Infos = RtbInhalt.Text
            neueAktie.SQLServer = FIMANDatenbank.GSQLServer

            ' Fields are reset only when Add reports success; otherwise the input stays for
            ' correction.
            If neueAktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                Info_Zeile("INFO", "Votum wurde in der Datenbank gespeichert:" + neueAktie.Institut, "", False)
                Werte_zuruecksetzen()
            Else
                Info_Zeile("ERROR", "Votum konnte nicht gespeichert werden:" + neueAktie.Institut, "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "btnSpeichern_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()

        'Panels und Form anpassen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Eingabe)

        'Allgemeine Einstellungen
        FIMANFarben.SchriftanpassungenAlle(CType(Me, Control), FormArt.Eingabe)
        ' Set after SchriftanpassungenAlle, so the general pass does not decide Label1's colour: the title colour,
        ' readable on the light input window.
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Eingabe)

        'Konkrete Einstellungen
        FIMANFarben.ButtonAnpassung(btnSendenOnline, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(btnTop, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(btnSpeichern, FormArt.Eingabe, True)

        FIMANFarben.TextBoxAnpassung(txtInstitut, FormArt.Eingabe)
        FIMANFarben.TextBoxAnpassung(txtWKN, FormArt.Eingabe)
        FIMANFarben.TextBoxAnpassung(txtISIN, FormArt.Eingabe)
        FIMANFarben.TextBoxAnpassung(txtVotum, FormArt.Eingabe)

        FIMANFarben.Schriftanpassung(DTPickerStand)
        FIMANFarben.Schriftanpassung(DTPickerGueltig)

        FIMANFarben.TitelAnpassung(lblTitel, FormArt.Eingabe)

        FIMANFarben.ButtonAnpassung(BtnH1, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(BtnH2, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(BtnB, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(BtnK, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(BtnL, FormArt.Eingabe, True)
        FIMANFarben.ButtonAnpassung(BtnU, FormArt.Eingabe, True)


    End Sub

    Private Sub Votum_melden_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FIMANKoordinaten.Fenster_Koordinaten_speichern("VotumMelden", Me)
    End Sub

    Public Sub Werte_zuruecksetzen()
        DTPickerStand.Value = Now
        ' The expiry date defaults to 30 days after the as-of date.
        DTPickerGueltig.Value = Now.AddDays(30)
        txtInstitut.Text = ""
        txtVotum.Text = ""
        txtWKN.Text = ""
        txtISIN.Text = ""
        txtInfos.Text = ""
        RtbInhalt.Text = ""
    End Sub

    Private Sub Votum_melden_Load(sender As Object, e As EventArgs) Handles Me.Load
        FarbenFestlegen()
        Info_Zeile("INFO", "Votum melden", "", False)
        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strVotumMelden)

        Try
            ' Coordinates are saved under the same section in FormClosed, so any way of closing
            ' keeps the position.
            FIMANKoordinaten.Fenster_Koordinaten_laden("VotumMelden", Me, Me.Width, Me.Height)
            ' Reads the value written by btnTop_Click.
            Dim reault As Boolean = INIFile.Auslesen("VotumMelden", "TopMost", True, 4)

            Me.TopMost = reault
            ' The button shows the state it keeps, as btnTop_Click sets it.
            btnTop.Text = If(reault, My.Resources.SpracheRessource.strAutomatischImVordergrund, My.Resources.SpracheRessource.strAutomatischImHintergrund)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_VotumMelden", ex, ex.Message, True, True, False)
        End Try


        ' Runs on every load, so each opening starts with today and a 30-day validity.
        Werte_zuruecksetzen()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Votum_melden")
    End Sub

    Private Sub TxtWKN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWKN.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtISIN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtISIN.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtInstitut_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInstitut.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtVotum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVotum.KeyPress
        BingBlogger(e)
    End Sub

#Region "Formatierungsleiste"

    ''' <summary>
    ''' The formatting buttons act on RtbInhalt only. Its plain text, tags included, is what gets
    ''' saved and sent.
    ''' </summary>
    Private Sub BtnH1_Click(sender As Object, e As EventArgs) Handles BtnH1.Click
        HTML_Tag_tauschen(RtbInhalt, "<h1>", "</h1>")
    End Sub

    Private Sub BtnH2_Click(sender As Object, e As EventArgs) Handles BtnH2.Click
        HTML_Tag_tauschen(RtbInhalt, "<h2>", "</h2>")
    End Sub

    Private Sub BtnB_Click(sender As Object, e As EventArgs) Handles BtnB.Click
        HTML_Tag_tauschen(RtbInhalt, "<b>", "</b>")
    End Sub

    Private Sub BtnK_Click(sender As Object, e As EventArgs) Handles BtnK.Click
        HTML_Tag_tauschen(RtbInhalt, "<i>", "</i>")
    End Sub

    Private Sub BtnU_Click(sender As Object, e As EventArgs) Handles BtnU.Click
        HTML_Tag_tauschen(RtbInhalt, "<u>", "</u>")
    End Sub

    Private Sub BtnL_Click(sender As Object, e As EventArgs) Handles BtnL.Click
        HTML_Tag_tauschen(RtbInhalt, "<li>", "</li>")
    End Sub

#End Region

End Class
