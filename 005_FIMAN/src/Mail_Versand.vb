''' <summary>
''' Shows a dialog for the mail settings kept in the shared FIMANMail globals, loading them into the
''' controls when it opens. The radio buttons set the chosen service in GInt_eMail_Dienst and rerun
''' Check_SMTP, which enables or disables BtnMail; edits to the server and sender fields also rerun
''' it. Sending copies every field back into the globals, saves them with Parameter_eMail_speichern,
''' passes them to Mail_checken, then closes the form. Cancelling closes the form without writing
''' anything back.
''' </summary>
Public Class Mail_Versand
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbOutlook.Click
        ' Service codes: 1 is Outlook, 2 is Outlook Express and 3 is SMTP. Check_SMTP tests for 3.
        FIMANMail.GInt_eMail_Dienst = 1
        Check_SMTP()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbOutlookExpress.Click
        FIMANMail.GInt_eMail_Dienst = 2
        Check_SMTP()
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbSMTP.Click
        FIMANMail.GInt_eMail_Dienst = 3
        Check_SMTP()
    End Sub


    Private Sub Mail_Versand_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DoubleBuffered = True


        Opacity = CType(Opacity_auslesen(), Double)
        HintergrundAnpassungForm(Me, FormArt.Normal)
        SchriftanpassungenAlle(Me, FormArt.Normal)
        ButtonAnpassung(BtnMail, FormArt.Normal, True)
        ButtonAnpassung(BtnAbbrechen, FormArt.Normal, True)

        Schriftanpassung(RbOutlook, FormArt.Normal)
        Schriftanpassung(RbOutlookExpress, FormArt.Normal)
        Schriftanpassung(RbSMTP, FormArt.Normal)

        ' The fields are filled from the globals, so the dialog reopens with the values from the
        ' last send.
        TxtAbsender.Text = FIMANMail.GStr_eMail_Absender

        TxtEmpfaenger.Text = FIMANMail.GStr_eMail_Empfaenger

        TxtSMTPServer.Text = FIMANMail.GStr_eMail_SMTP
        ChkSSL.Checked = FIMANMail.GBoo_eMail_SMTP_SSL
        TxtSMTPPort.Text = FIMANMail.GStr_eMail_SMTP_Port

        TxtBetreff.Text = FIMANMail.GStr_eMail_Betreff

        RbInhalt.Text = FIMANMail.GStr_eMail_Nachricht


        ChkMailDienstAbfragen.Checked = FIMANMail.GBoo_eMail_Dienst_abfragen


        ' Setting the text boxes above raises TextChanged, which runs Check_SMTP with the previous
        ' service and may enable BtnMail. Clearing the choices and disabling the button afterwards
        ' forces the user to pick a service first.
        RbOutlook.Checked = False
        RbOutlookExpress.Checked = False
        RbSMTP.Checked = False

        'Button SendMail initial deaktivieren
        BtnMail.Enabled = False

    End Sub

    Private Sub roCommand5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMail.Click
        ' The globals must be set before Parameter_eMail_speichern and Mail_checken, so both use
        ' the values edited in the dialog.
        FIMANMail.GBoo_eMail_Dienst_abfragen = ChkMailDienstAbfragen.Checked

        FIMANMail.GStr_eMail_Absender = TxtAbsender.Text
        FIMANMail.GStr_eMail_Empfaenger = TxtEmpfaenger.Text
        FIMANMail.GBoo_eMail_SMTP_SSL = ChkSSL.Checked
        FIMANMail.GStr_eMail_SMTP = TxtSMTPServer.Text
        FIMANMail.GStr_eMail_SMTP_Port = TxtSMTPPort.Text
        FIMANMail.GStr_eMail_Betreff = TxtBetreff.Text
        FIMANMail.GStr_eMail_Nachricht = RbInhalt.Text

        FIMANMail.Parameter_eMail_speichern(My.Forms.Hauptmenue_MDIForm.NotifyIcon1)

        ' The title and sender password come straight from the globals, because this dialog has no
        ' field for either.
        Mail_checken(FIMANMail.GStr_eMail_Titel, FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, FIMANMail.GStr_eMail_Empfaenger, FIMANMail.GStr_eMail_Betreff, FIMANMail.GStr_eMail_Nachricht, True)


        ' The form closes once Mail_checken returns.
        Me.Close()

    End Sub

    Public Sub Check_SMTP()

        ' Only SMTP needs a server and a sender address here; the other services always enable
        ' sending and show Label8.
        If FIMANMail.GInt_eMail_Dienst = 3 Then

            Label8.Visible = False

            ' A server name shorter than five characters blocks sending, so "smtp" (4) disables
            ' BtnMail while "smtp.x" (6) passes on to the sender check.
            If Len(TxtSMTPServer.Text) < 5 Then
                BtnMail.Enabled = False
            Else
                BtnMail.Enabled = True

                If Len(TxtAbsender.Text) < 5 Or InStr(TxtAbsender.Text, "@") <= 0 Then
                    BtnMail.Enabled = False
                Else
                    BtnMail.Enabled = True
                End If
            End If
        Else
            BtnMail.Enabled = True

            Label8.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Only the server and sender boxes rerun the check, since only they affect whether BtnMail is
    ''' enabled.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSMTPServer.TextChanged
        Check_SMTP()
    End Sub

    Private Sub roCommand6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAbbrechen.Click
        ' Edits are discarded, because only the send handler copies the fields into the globals.
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAbsender.TextChanged
        Check_SMTP()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The sender, recipient, server and subject boxes all pass their key presses to the same
    ''' BingBlogger routine.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAbsender.KeyPress
        BingBlogger(e)
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEmpfaenger.KeyPress
        BingBlogger(e)
    End Sub
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSMTPServer.KeyPress
        BingBlogger(e)
    End Sub
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBetreff.KeyPress
        BingBlogger(e)
    End Sub

End Class
