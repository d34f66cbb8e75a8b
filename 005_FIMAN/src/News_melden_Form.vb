Imports FIMAN.Aktien_Modul

Public Class News_melden_Form

    Private Sub Button1_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) _
        Handles btnAbbrechen.Click
        Close()
    End Sub

    Private Sub roCommand5_Click(ByVal sender As Object,
                                 ByVal e As System.EventArgs) _
        Handles btnMailen.Click
        Dim StrText As String
        Dim StrTitel As String

        ' OA dates compare as day counts, so a date up to 24 hours after the current moment still
        ' passes; anything later is treated as a future value and nothing is sent.
        If DTPicker1.Value.ToOADate <= Now.ToOADate + 1 Then
            'Mail mit Einverständnis
            StrTitel = CStr(Format$(DTPicker1.Value, "dd.MM.yyyy")) & " " & txtKennung.Text
            StrText = ""
            ' The body repeats the subject line (date and identifier), then the raw editor text
            ' with no HTML conversion.
            StrText = CStr(Format$(DTPicker1.Value, "dd.MM.yyyy")) & " " & txtKennung.Text & Help.NewLine
            StrText = StrText & RtbInhalt.Text
            ' Sending needs a configured recipient. The fields are cleared only after the mail
            ' call, so a missing recipient keeps the user's input.
            If CStr_NewsEmpfaenger <> "" Then
                Mail.Mail_checken("Nachrichten",
                                  FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort,
                                  CStr_NewsEmpfaenger, StrTitel, StrText, False)
                Werte_zuruecksetzen()
            Else
                Agenten_Speak("Fehler", "Empfänger fehlt", True, True, 0)
            End If
        Else
            Agenten_Speak("Nachrichten", "Es wurde ein Zukunftswert gesetzt. Bitte prüfen.", False, True, 0)
        End If
    End Sub

#Region "Agenten im Hintergrund, Vordergrund, Opacity und Hintergrundbild+Aussehen+Farbgebung"
    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.F0_Anzeigeform)
        'SchriftanpassungenAlle
        SchriftanpassungenAlle(Me, FormArt.F0_Anzeigeform)
        Tablet_Textbox_Suchfeld(txtKennung)
        Label1.ForeColor = Tablet_ForeColor_Titel(FormArt.F0_Anzeigeform)   ' readable on the light window
        ButtonAnpassung(btnSendenOnline, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(btnTop, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(btnMailen, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(btnAbbrechen, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(btnSpeichern, FormArt.F0_Anzeigeform, True)
        'Buttons 
        ButtonAnpassung(BtnH1, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(BtnH2, FormArt.F0_Anzeigeform, True) : ButtonAnpassung(BtnB, FormArt.F0_Anzeigeform, True) : ButtonAnpassung(BtnK, FormArt.F0_Anzeigeform, True)
        ButtonAnpassung(BtnL, FormArt.F0_Anzeigeform, True) : ButtonAnpassung(BtnU, FormArt.F0_Anzeigeform, True) : ButtonAnpassung(BtnVorschau, FormArt.F0_Anzeigeform, True)
        'nicht mehr benötigte felder und buttons verstecken
        txtInhalt.Visible = False
        Schriftanpassung(DTPicker1)
        TitelAnpassung(lblTitel, FormArt.F0_Anzeigeform)
    End Sub
#End Region

    Private Sub News_melden_Form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Fenster_Koordinaten_speichern("NewsMelden", Me)
    End Sub

    ''am Anfang noch Werte zurücksetzen
    Private Sub News_melden_Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Nachrichten melden", "", False)
            Text = Jahresanzeige(My.Resources.SpracheRessource.strNachrichtenMelden)
            ' Falls back to True when the INI has no entry. btnTop_Click writes the value back
            ' under the same key.
            TopMost = INIFile.Auslesen("NewsMelden", "TopMost", True, 4)
            ' The button shows the state it keeps, as btnTop_Click sets it.
            btnTop.Text = If(TopMost, My.Resources.SpracheRessource.strAutomatischImVordergrund, My.Resources.SpracheRessource.strAutomatischImHintergrund)
            ' This uses the same "NewsMelden" key that both closing handlers save under.
            Fenster_Koordinaten_laden("NewsMelden", Me, Width, Height)
            Werte_zuruecksetzen()
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Nachrichten_melden")
            ' The allowed text length depends on the database server in use.
            RtbInhalt.MaxLength = Konstante.MaxLaenge_Nachrichtenfeld(GSQLServer)
            RtbInhalt.Visible = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_NewsMelden",
                           ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Nachrichten_melden")
    End Sub


    Public Sub New()

        Try
            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()

            ' This must follow InitializeComponent, because it styles controls created there.
            FarbenFestlegen()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "News_melden_Form:News_melden_Form_New",
                           ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub btnSendenOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendenOnline.Click
        Dim StrDatum As String
        Dim StrKennung As String
        Dim StrText As String
        Dim StrTitel As String
        Dim StrQuelle As String
        Internet_Pfade_laden()
        If GHomepage.NewsMelden = "" Then GHomepage.NewsMelden = Konstante.NewsMelden
        StrDatum = Format$(DTPicker1.Value, "dd.MM.yyyy")
        StrKennung = txtKennung.Text
        StrText = Help.HTML_Online_Wandler(RtbInhalt.Text)
        StrTitel = Help.HTML_Online_Wandler(txtTitel.Text)
        StrQuelle = txtQuelle.Text
        ' The formatted date always has ten characters, so only the text and the identifier can
        ' make this check fail. Title and source may be empty.
        If StrDatum = "" Or StrText = "" Or StrKennung = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, 1)
        Else
            Try
                ' The page must finish loading before its fields are filled. The loop waits in 500
                ' ms steps and ends only when the page reports Complete.
                WBVoransicht.Navigate(New Uri(GHomepage.NewsMelden))
                Do While WBVoransicht.ReadyState <> WebBrowserReadyState.Complete
                    Threading.Thread.Sleep(500)
                    Application_DoEvents()
                Loop
                ' These element names must match the web form. If one is missing, Document.All
                ' returns Nothing, and the exception ends up in the "falsche Url." message.
                WBVoransicht.Document.All("txtDatum").SetAttribute("value", StrDatum)
                WBVoransicht.Document.All("txtKennung").SetAttribute("value", StrKennung)
                WBVoransicht.Document.All("txtTitel").SetAttribute("value", StrTitel)
                WBVoransicht.Document.All("txtQuelle").SetAttribute("value", StrQuelle)
                WBVoransicht.Document.All("txtText").SetAttribute("value", StrText)
                ' Only the first form on the page is submitted.
                WBVoransicht.Document.Forms(0).InvokeMember("submit")
                Agenten_Speak("Nachrichten", "Nachricht wurde gesendet", True, False, 0)
                Werte_zuruecksetzen()
            Catch ex As Exception
                MessageBox.Show("falsche Url.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Whether sending worked or failed, the preview is hidden and the editor is shown
            ' again.
            WBVoransicht.Visible = False
            RtbInhalt.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The date resets to the current moment. Hidden txtInhalt is not touched.
    ''' </summary>
    Sub Werte_zuruecksetzen()
        DTPicker1.Value = Now
        txtKennung.Text = ""
        txtQuelle.Text = ""
        txtTitel.Text = ""
        RtbInhalt.Text = ""
    End Sub

    Private Sub btnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTop.Click
        Dim iResult As Integer
        If TopMost Then
            TopMost = False
            btnTop.Text = My.Resources.SpracheRessource.strAutomatischImHintergrund
        Else
            TopMost = True
            btnTop.Text = My.Resources.SpracheRessource.strAutomatischImVordergrund
        End If
        'in Ini speichern
        iResult = INIFile.Schreiben("NewsMelden", "TopMost", TopMost, 4)
    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        ' Clears only the identifier; the other fields stay.
        txtKennung.Text = ""
    End Sub


    ''Speichern in der Datenbank
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Try
            Dim StrDatum As String
            Dim StrKennung As String
            Dim StrText As String
            Dim bOk As Boolean
            Dim StrVollText As String

            StrDatum = Format$(DTPicker1.Value, "dd.MM.yyyy")
            StrKennung = txtKennung.Text
            StrText = RtbInhalt.Text

            GT_AktienNews_Daten.Anbieter = "manuell"
            GT_AktienNews_Daten.Nachricht = StrText
            GT_AktienNews_Daten.Reserve1 = 0

            ' The title is the first 80 characters of the date, a space and the text. The date
            ' prefix takes 11 characters, so only 69 characters of text fit, and txtTitel is not
            ' stored.
            StrVollText = StrDatum & " " & StrText
            GT_AktienNews_Daten.Titel = LeftS(StrVollText, 80)
            ' Datum is the moment of saving, not the picked date. The picked date survives only in
            ' the title prefix.
            GT_AktienNews_Daten.Datum = Now.ToOADate
            GT_AktienNews_Daten.WKN = LeftS(StrKennung, 250)
            GT_AktienNews_Daten.Gelesen = False

            ' This writes the shared GT_AktienNews_Daten record filled above. Fields are cleared
            ' only on success, so a failed save can be retried.
            bOk = AktienNews_schreiben(GSQLServer)
            If bOk = True Then
                Info_Zeile("INFO", "Nachricht wurde in der Datenbank gespeichert", "", False)
                Werte_zuruecksetzen()
            Else
                Info_Zeile("ERROR", "Nachricht konnte nicht gespeichert werden", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "News_melden_Form:btnSpeichern_Click",
                           ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub TxtKennung_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKennung.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtTitel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTitel.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtQuelle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuelle.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub News_melden_Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Fenster_Koordinaten_speichern("NewsMelden", Me)
    End Sub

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

    Private Sub BtnL_Click(sender As Object, e As EventArgs) Handles BtnL.Click
        HTML_Tag_tauschen(RtbInhalt, "<li>", "</li>")
    End Sub

    Private Sub BtnVorschau_Click(sender As Object, e As EventArgs) Handles BtnVorschau.Click
        Dim StrTitel As String
        Dim StrNachricht As String
        ' The button toggles between the rendered preview and the editor. Only one of the two is
        ' visible at a time.
        If WBVoransicht.Visible = False Then
            WBVoransicht.Visible = True
            StrTitel = txtTitel.Text
            ' Line feeds become <br/> only for the preview. Online sending uses
            ' HTML_Online_Wandler instead.
            StrNachricht = RtbInhalt.Text.Replace(vbLf, "<br/>")
            WBVoransicht.DocumentText = NewsInhalt_erzeugen(False, StrTitel, StrNachricht)
            RtbInhalt.Visible = False
        Else
            WBVoransicht.Visible = False
            RtbInhalt.Visible = True
        End If

    End Sub

    Private Sub BtnU_Click(sender As Object, e As EventArgs) Handles BtnU.Click
        HTML_Tag_tauschen(RtbInhalt, "<u>", "</u>")
    End Sub
End Class
