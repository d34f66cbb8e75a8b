''' <summary>Settings page "Mail": the notification mail (address, text, on/off) of FIMANParameter and the sender, SMTP server, port and SSL of FIMANMail.</summary>
Public Class Einstellungen_Mail
    Inherits UserControl

    Private ReadOnly chkMail As New CheckBox With {.Text = "Benachrichtigung per Mail", .Location = New Point(12, 12), .AutoSize = True}
    Private ReadOnly txtAdresse As New TextBox With {.Location = New Point(120, 40), .Width = 300}
    Private ReadOnly txtText As New TextBox With {.Location = New Point(120, 70), .Size = New Size(300, 80), .Multiline = True}
    Private ReadOnly txtAbsender As New TextBox With {.Location = New Point(120, 160), .Width = 300}
    Private ReadOnly txtSMTP As New TextBox With {.Location = New Point(120, 190), .Width = 300}
    Private ReadOnly txtSMTPPort As New TextBox With {.Location = New Point(120, 220), .Width = 80}
    Private ReadOnly chkSSL As New CheckBox With {.Text = "SSL", .Location = New Point(220, 222), .AutoSize = True}
    Private WithEvents btnSpeichern As New Button With {.Text = "Speichern", .Location = New Point(345, 250)}

    Public Sub New()
        Controls.AddRange(New Control() {chkMail, New Label With {.Text = "Mailadresse", .Location = New Point(12, 43), .AutoSize = True}, txtAdresse,
                                         New Label With {.Text = "Mailtext", .Location = New Point(12, 73), .AutoSize = True}, txtText,
                                         New Label With {.Text = "Absender", .Location = New Point(12, 163), .AutoSize = True}, txtAbsender,
                                         New Label With {.Text = "SMTP-Server", .Location = New Point(12, 193), .AutoSize = True}, txtSMTP,
                                         New Label With {.Text = "SMTP-Port", .Location = New Point(12, 223), .AutoSize = True}, txtSMTPPort, chkSSL, btnSpeichern})
        chkMail.Checked = FIMANParameter.GBoo_BenachrichtigungsMail
        txtAdresse.Text = FIMANParameter.GStr_BenachtigungsMailadresse
        txtText.Text = FIMANParameter.GStr_BenachtigungsMailtext
        ' The sender, SMTP server, port and SSL of FIMANMail (the mail settings Mail_Versand also stores).
        txtAbsender.Text = FIMANMail.GStr_eMail_Absender
        txtSMTP.Text = FIMANMail.GStr_eMail_SMTP
        txtSMTPPort.Text = FIMANMail.GStr_eMail_SMTP_Port
        chkSSL.Checked = FIMANMail.GBoo_eMail_SMTP_SSL
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        FIMANParameter.GBoo_BenachrichtigungsMail = chkMail.Checked
        FIMANParameter.GStr_BenachtigungsMailadresse = txtAdresse.Text
        FIMANParameter.GStr_BenachtigungsMailtext = txtText.Text
        FIMANParameter.Parameter_MailBenachrichtigung_speichern(Hauptmenue_MDIForm.NotifyIcon1)
        FIMANMail.GStr_eMail_Absender = txtAbsender.Text
        FIMANMail.GStr_eMail_SMTP = txtSMTP.Text
        FIMANMail.GStr_eMail_SMTP_Port = txtSMTPPort.Text
        FIMANMail.GBoo_eMail_SMTP_SSL = chkSSL.Checked
        FIMANMail.Parameter_eMail_speichern(Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

End Class

''' <summary>Settings page "Verzeichnisse": the program's and the client's folders (read only).</summary>
Public Class Verzeichnisse_einstellen
    Inherits UserControl

    Public Sub New()
        Dim LLv As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        LLv.Columns.Add("Verzeichnis", 160)
        LLv.Columns.Add("Pfad", 420)
        LLv.Items.Add(New ListViewItem(New String() {"Programm", Konstante.BootPfad()}))
        LLv.Items.Add(New ListViewItem(New String() {"Eigene Dateien", Konstante.Boot_EigeneDateien()}))
        LLv.Items.Add(New ListViewItem(New String() {"Benutzerdaten", FIMANMandant.GMandant.Datenpfad & ""}))
        Controls.Add(LLv)
    End Sub

End Class

''' <summary>Settings page "Währungen": the conversion currency (Einstellungen_Euro holds the rates).</summary>
Public Class Einstellungen_Währungen
    Inherits UserControl

    Public Sub New()
        Dim LCtl As New Einstellungen_Euro
        ' Starts at the page's own size, so its anchored controls keep their places when the page is fitted.
        Size = LCtl.Size
        LCtl.Dock = DockStyle.Fill
        Controls.Add(LCtl)
    End Sub

End Class

''' <summary>News settings: number of the next news file to fetch (INI Internet/Internet_News_nächste_Datei).</summary>
Public Class Einstellungen_Nachrichten
    Inherits Form

    Private ReadOnly txtNummer As New TextBox With {.Location = New Point(180, 15), .Width = 120}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(225, 50)}

    Public Sub New()
        Text = "Einstellungen Nachrichten"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(314, 85)
        Controls.AddRange(New Control() {New Label With {.Text = "Nächste Nachrichten-Datei", .Location = New Point(12, 18), .AutoSize = True}, txtNummer, btnOK})
    End Sub

    Private Sub Einstellungen_Nachrichten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNummer.Text = INIFile.Auslesen("Internet", "Internet_News_nächste_Datei", "20000001", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        INIFile.Schreiben("Internet", "Internet_News_nächste_Datei", txtNummer.Text, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Internet_Modul.GStr_Internet_News_nächste_Datei_DB = txtNummer.Text
        Close()
    End Sub

End Class

''' <summary>Top value of the "Auf einen Blick" view: number and name of the chart shown.</summary>
Public Class Einstellungen_TopWerte
    Inherits Form

    Private ReadOnly txtNummer As New TextBox With {.Location = New Point(100, 15), .Width = 200}
    Private ReadOnly txtName As New TextBox With {.Location = New Point(100, 45), .Width = 200}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(225, 80), .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = "Top-Werte"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(314, 115)
        Controls.AddRange(New Control() {New Label With {.Text = "Nummer", .Location = New Point(12, 18), .AutoSize = True}, txtNummer,
                                         New Label With {.Text = "Name", .Location = New Point(12, 48), .AutoSize = True}, txtName, btnOK})
    End Sub

    Private Sub Einstellungen_TopWerte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNummer.Text = FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Nummer
        txtName.Text = FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Nummer = txtNummer.Text
        FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name = txtName.Text
        Close()
    End Sub

End Class

''' <summary>Database tools: shows the client's database settings.</summary>
Public Class Datenbank_Tool_Form
    Inherits Form

    Public Sub New()
        Text = "Datenbank-Tools"
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(480, 160)
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12),
                                     .Text = "Benutzer: " & FIMANMandant.GStr_Mandant_Name & vbCrLf & "Datenpfad: " & FIMANMandant.GMandant.Datenpfad & vbCrLf &
                                             "Buchungsjahr: " & FIMANParameter.GStr_BuchungsJahr})
    End Sub

End Class
