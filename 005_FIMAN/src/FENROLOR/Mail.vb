Imports FIMAN
Imports System.Net.Mail

Namespace Global.FENROLOR
Module Mail
    ''' <summary>
    ''' Erstellt eine eMail und versendet diese mit dem vorgewählten Dienst
    ''' </summary>
    ''' <param name="LStr_Nachricht_Titel">Titel des Dienstes, z.B. Registrierung oder Datenimport</param>
    ''' <param name="LStr_Empfaenger">Empfänger als eMail-Adresse</param>
    ''' <param name="LStr_Betreff">Betreff des Mails</param>
    ''' <param name="LStr_Nachricht">nachricht, die versendet werden soll</param>
    Public Sub Mail_checken(LStr_Nachricht_Titel As String, LStr_SMTP As String, LStr_SMTP_Port As String, LBoo_SMTP_SSL As Boolean,
                            LStr_EMail_Absender As String, LStr_AbsenderKennwort As String, LStr_Empfaenger As String, LStr_Betreff As String, LStr_Nachricht As String, LBoo_Zweitaufruf As Boolean)
        ' On a repeated call (LBoo_Zweitaufruf) the service is never overridden. If an earlier
        ' failure reset it to 0, the sub exits instead of opening the selection dialog again.
        If LBoo_Zweitaufruf = False Then
            'bei einer Mail kann die Einstellung übersteuert werden: dies darf nur wenn noch keine gegangene Mail (Zweitaufruf) gemacht wurde
            If FIMANMail.GBoo_eMail_Dienst_abfragen Then FIMANMail.GInt_eMail_Dienst = 0
            ' SMTP (3) without a server name cannot send, so it falls back to the selection dialog
            ' (0).
            If FIMANMail.GInt_eMail_Dienst = 3 And LStr_SMTP = "" Then FIMANMail.GInt_eMail_Dienst = 0
        Else
            If FIMANMail.GInt_eMail_Dienst = 0 Then Exit Sub
        End If

        ' Case 0 gets no arguments, so these globals must be set before the Select. They are the
        ' only path by which the mail data reaches the dialog.
        FIMANMail.GStr_eMail_Absender = LStr_EMail_Absender
        FIMANMail.GStr_eMail_AbsenderKennwort = LStr_AbsenderKennwort
        FIMANMail.GStr_eMail_Empfaenger = LStr_Empfaenger
        FIMANMail.GStr_eMail_SMTP = LStr_SMTP
        FIMANMail.GBoo_eMail_SMTP_SSL = LBoo_SMTP_SSL
        FIMANMail.GStr_eMail_SMTP_Port = LStr_SMTP_Port
        FIMANMail.GStr_eMail_Betreff = LStr_Betreff
        FIMANMail.GStr_eMail_Nachricht = LStr_Nachricht
        FIMANMail.GStr_eMail_Titel = LStr_Nachricht_Titel
        ' Services: 0 = selection dialog, 1 = Outlook automation, 2 = Outlook Express, 3 = SMTP.
        ' Any other value sends nothing and shows nothing.
        Select Case FIMANMail.GInt_eMail_Dienst
            Case 0 'Default aufrufen
                Mail_Versand.ShowDialog()
            Case 1
                Mail_versenden_Outlook200x(LStr_Nachricht_Titel, LStr_Empfaenger, LStr_Betreff, LStr_Nachricht)
            Case 2
                Mail_versenden_OutlookExpress(LStr_Nachricht_Titel, LStr_Empfaenger, LStr_Betreff, LStr_Nachricht)
            Case 3
                Mail_versenden_SMTP(LStr_EMail_Absender, LStr_AbsenderKennwort, LStr_SMTP, LStr_SMTP_Port, LBoo_SMTP_SSL, LStr_Nachricht_Titel, LStr_Empfaenger, LStr_Betreff, LStr_Nachricht)
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the mail and notification settings on every call. Nothing is sent unless
    ''' notification mail is enabled, and a missing recipient is reported instead of sent.
    ''' </summary>
    Public Sub Mail_versenden_allgemein(LStr_Betreff As String, LStr_Mail As String)
        Try
            FIMANMail.Parameter_eMail_laden(Hauptmenue_MDIForm.NotifyIcon1)
            Parameter_MailBenachrichtigung_laden(Hauptmenue_MDIForm.NotifyIcon1)
            If GBoo_BenachrichtigungsMail Then
                If GStr_BenachtigungsMailadresse <> "" Then
                    Mail_checken("Datenimport", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, GStr_BenachtigungsMailadresse, LStr_Betreff, LStr_Mail, False)
                Else
                    Agenten_Speak("Fehler", "Empfänger fehlt", True, True)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mail:Mail_versenden_allgemein", ex, ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' bei der Batchverarbeitung: Mail reinten
    ''' </summary>
    ''' <param name="LStr_Nachricht_Titel">Mitteilung Betreff</param>
    ''' <param name="LStr_Empfaenger">Empfänger</param>
    ''' <param name="LStr_Betreff">Betreff Mitteilung</param>
    ''' <param name="LStr_Nachricht">Nachricht</param>
    Public Sub Mail_versenden_Outlook200x(LStr_Nachricht_Titel As String, LStr_Empfaenger As String, LStr_Betreff As String, LStr_Nachricht As String)

        Try
            Dim O_Outlook As Object
            O_Outlook = CreateObject("Outlook.Application")
            Dim O_Mail As Object
            ' 0 is the Outlook item type for a mail item.
            O_Mail = O_Outlook.CreateItem(0)

            With O_Mail
                .Subject = LStr_Betreff
                .To = LStr_Empfaenger
                .Body = LStr_Nachricht
                .send()             'Send the mail
            End With
            Agenten_Speak(LStr_Nachricht_Titel, "Die eMail '" + LStr_Betreff + "' wurde abgesandt.", False, True)
        Catch ex As Exception
            ' Matches the first 53 characters of the German HRESULT 0x80004004 message. A
            ' differently localised text falls through to the general error display.
            If LeftS(ex.Message, 53) = "Vorgang abgebrochen (Ausnahme von HRESULT: 0x80004004" Then
                Agenten_Speak("Fehler beim eMail-Versand", "Die eMail '" + LStr_Betreff + "' wurde nicht abgesandt. Vermutlich ist Outlook nicht gestartet.", True, True, AgentenSpeakIcons.Ausrufezeichen)
            Else
                Fehler.Anzeige("ERROR", "Mail_versenden", ex, ex.Message, True, True)
            End If
            ' A failed send resets the service to 0. The next first call then opens the dialog,
            ' and a repeated call exits.
            FIMANMail.GInt_eMail_Dienst = 0
        End Try

    End Sub

    ''' <summary>
    ''' bei der Batchverarbeitung: Mail reinten --->ohne Office-Mail: Outlook XPress ist hiernach nicht darzustellen
    ''' </summary>
    ''' <param name="LStr_Nachricht_Titel">Mitteilung Betreff</param>
    ''' <param name="LStr_Empfaenger">Empfänger</param>
    ''' <param name="LStr_Betreff">Betreff Mitteilung</param>
    ''' <param name="LStr_Nachricht">Nachricht</param>
    Public Sub Mail_versenden_OutlookExpress(LStr_Nachricht_Titel As String, LStr_Empfaenger As String, LStr_Betreff As String, LStr_Nachricht As String)
        'Outlook XPress ist hiernach nicht darzustellen
    End Sub

    Public Sub Mail_versenden_SMTP(LStr_EMail_Absender As String, LStr_MailKennwort As String, LStr_SMTP As String, LStr_SMTPPort As String, LBoo_SMTPSSL As Boolean,
                                   LStr_Nachricht_Titel As String, LStr_Empfaenger As String, LStr_Betreff As String, LStr_Nachricht As String)

        Try
            Using O_Mail As New System.Net.Mail.MailMessage(LStr_EMail_Absender, LStr_Empfaenger)
            With O_Mail
                .Subject = LStr_Betreff
                .Body = LStr_Nachricht
                .Priority = Net.Mail.MailPriority.Normal
            End With

            ' CInt throws on an empty or non-numeric port. The Catch below reports that and resets
            ' the service like any send failure.
            Using O_SMTP As New System.Net.Mail.SmtpClient(LStr_SMTP, CInt(LStr_SMTPPort))
            O_SMTP.EnableSsl = LBoo_SMTPSSL
            ' The sender address doubles as the SMTP user name.
            O_SMTP.Credentials = New System.Net.NetworkCredential(LStr_EMail_Absender, LStr_MailKennwort)
            O_SMTP.Send(O_Mail)
            End Using
            End Using
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mail_versenden_SMTP", ex, ex.Message, True, True)
            ' Same reset as in the Outlook path, so a broken SMTP setup is not retried silently.
            FIMANMail.GInt_eMail_Dienst = 0
        End Try

    End Sub

    ''' <summary>
    ''' versendet eine Mail über die Registrierung (wer?)
    ''' </summary>
    Public Sub Registrierung_durchführen(ByVal LStr_Absender_eMail As String, LStr_AbsenderKennwort As String)
        Dim LInt_Antwort As Integer, LStr_Version As String, LStr_Text As String, LStr_Titel As String
        Dim LStr_SeriellerCode As String
        Dim LStr_Zeilenumbruch As String

        LStr_Zeilenumbruch = NewLine()
        ' Everything below runs only after the user answers Yes.
        LInt_Antwort = MsgBox("Für die Registrierung wird eine Mail geschrieben. Soll diese versandt werden ? Es werden nur die eingegebenen Stammdaten versandt.", vbYesNo, "Registrierung")
        If LInt_Antwort = vbYes Then
            Agenten_Speak("Outlook-Übermittlung", "Outlook meldet ggf Sicherheitsbedenken, und möchte eine Mail bestätigt bekommen. Dies können Sie bedenkenlos mit Ja bestätigen.", True, True)
            Try
                LStr_Titel = "Registrierung"
                LStr_Text = "Der folgende Anwender möchte sich registrieren:" + LStr_Zeilenumbruch + LStr_Zeilenumbruch

                ' Every field is followed by two line breaks to give a blank line between entries.
                LStr_Text = LStr_Text + "Nachname  : " + FIMANStammdaten.T_STAMMDATEN.name1 + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Vorname   : " + FIMANStammdaten.T_STAMMDATEN.NAME2 + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Strasse   : " + FIMANStammdaten.T_STAMMDATEN.STRAßE + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "PLZ       : " + FIMANStammdaten.T_STAMMDATEN.PLZ + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Ort       : " + FIMANStammdaten.T_STAMMDATEN.Ort + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Telefon   : " + FIMANStammdaten.T_STAMMDATEN.TELEFON + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Telefax   : " + FIMANStammdaten.T_STAMMDATEN.TELEFAX + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Mail      : " + FIMANStammdaten.T_STAMMDATEN.E_MAIL + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                ' GEBURTSTAG is an OLE Automation date number, e.g. 0 formats as 30.12.1899.
                LStr_Text = LStr_Text + "Geburtstag: " + Format(DateTime.FromOADate(FIMANStammdaten.T_STAMMDATEN.GEBURTSTAG), "dd.MM.yyyy") + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Programm  : " + GMandant.ProgrammName + Space(1) + GMandant.ProgrammNameZusatz + Space(1) + GMandant.ProgrammNameVersionZusatz + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Version   : 24.04.22.2061" + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                LStr_Text = LStr_Text + "Versions-D: 22.04.2024" + LStr_Zeilenumbruch + LStr_Zeilenumbruch

                LStr_SeriellerCode = CStr(GStr_Lizenz_Nummer)
                LStr_Text = LStr_Text + "Seriennr  : " + LStr_SeriellerCode + LStr_Zeilenumbruch + LStr_Zeilenumbruch

                LStr_Text = LStr_Text + LStr_Zeilenumbruch + LStr_Zeilenumbruch
                ' The inner Try gives send errors their own tag (…2), separate from errors while
                ' building the text (…1).
                Try
                    ' Server, port and SSL come from the stored settings. Only the sender and
                    ' password come from the parameters, and the title also serves as the subject.
                    Mail_checken(LStr_Titel, FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL,
                                 LStr_Absender_eMail, LStr_AbsenderKennwort, "registrierung@hersteller.example", LStr_Titel, LStr_Text, False)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "REGISTRIERUNG_DURCHFÜHREN2", ex, ex.Message, True, True)
                End Try

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "REGISTRIERUNG_DURCHFÜHREN1", ex, ex.Message, True, True)
            End Try
        End If
    End Sub

    ''' <summary>Opens the shop page set for the homepage (Konstante.Shop_Homepage) with LStr_Artikel appended.</summary>
    Public Sub InternetShop_aufrufen(ByVal LStr_Artikel As String)
        Internet_extern_aufrufen(Konstante.Shop_Homepage() & LStr_Artikel)
    End Sub

    Public Sub FENROLOR_bestellen()
        InternetShop_aufrufen("")
    End Sub
End Module
End Namespace
