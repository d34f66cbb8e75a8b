Imports System.IO
Imports FIMAN

' Adressen and mail: an address taken over in the address manager (Übernehmen) fills the screen that
' opened it, and the program's windows are usable again afterwards; Übergabe Word hands an address's
' lines to Word, Mail schreiben mails an address through the kept SMTP settings, and the mail service
' "Microsoft Outlook" sends the support mail through Outlook (the stand-ins under stubs/).
Public Class AdressenJobTests
    Implements IClassFixture(Of BuchungsMandant)

    Private ReadOnly F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(M As BuchungsMandant)
        FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(M.Server, Nothing)
        Programmfenster.Zeigen()
        ' once for the class's client: the tests take the address by its key
        If FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'MUELLER'", "NR", M.Server, M.Mandant) = 0 Then
            Assert.True(New FIMANAdresse With {.SCHLUESSEL = "MUELLER", .NACHNAME = "Müller", .VORNAME = "Jürgen", .STRAßE = "Hauptstraße 1", .PLZ1 = "10115", .ORT1 = "Berlin",
                .ANREDE = "", .TITEL = "", .POSTFACH = "", .PLZ2 = "", .ORT2 = "", .TELEFON = "", .TELEFAX = "", .BERUF = "", .KUNDENNR = "", .ZAHLUNGSZIEL = "", .BANK = "Testbank",
                .BLZ = "10020030", .KONTO = "4711", .IBAN = "", .BIC = "", .KONTO_FORD = "", .KONTO_ERLÖSE = "", .BRANCHE = "", .RESERVE1 = "", .RESERVE2 = "mueller@test.example", .WWW = "", .BEMERKUNG = ""}.Add(M.Server, M.Mandant))
        End If
    End Sub

    ' Konten-Info of 1200 on its page Sonstiges, where "Adresse wählen" is.
    Private Function Konten_Info_Sonstiges() As Konten_Info
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Dim K = F.Konten_Info
        K.KontenZeile = FIMANParameter.GInt_Konto_Suche_Zeile
        K.KontenKlasse = FIMANParameter.GInt_Konto_Suche_Klasse
        K.Show()
        Programmfenster.Klick(K, "BtnSonstiges_Click")
        Return K
    End Function

    <Fact>
    Public Sub Konten_Info_Adresse_uebernehmen_fuellt_die_Felder_und_gibt_die_Fenster_frei()
        Dim K = Konten_Info_Sonstiges()
        ' Adresse wählen; in the address manager the address is clicked in the list and taken with Übernehmen
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Fo.Tag Is Nothing Then
                                  Fo.Tag = "gewählt"
                                  Dim D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
                                  Programmfenster.Klick(D, "List1_Click")
                                  D.BeginInvoke(Sub() D.BtnUebernehmen.PerformClick())
                              End If
                          End Sub, Sub() K.btnAdresse.PerformClick())
        Assert.Equal("Müller Jürgen", K.Label16.Text)
        Assert.Equal("Hauptstraße 1", K.Label17.Text)
        Assert.Equal("10115", K.Label18.Text)
        Assert.Equal("Berlin", K.Label19.Text)
        Assert.Equal(FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'MUELLER'", "NR", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant), CInt(K.TxtAdresse.Text))
        Assert.True(K.Enabled AndAlso F.Hauptmenue_MDIForm.Enabled)
        K.Close()
    End Sub

    ' Neues Konto: the address chosen with "Adresse wählen" is stored with the new account under its
    ' number, and Konten-Info shows it.
    <Fact>
    Public Sub Neues_Konto_Adresse_waehlen_speichert_die_Adressnummer()
        Dim N = BuchungsMandant.Neues_Konto()
        N.txtKontoNummer.Text = "1600" : N.txtKurzzeichen.Text = "Lieferant" : N.Text3.Text = "Lieferant" : N.cboKontenklasse.SelectedIndex = 1
        Dim Gewaehlt = False
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Not Gewaehlt Then
                                  Gewaehlt = True
                                  Dim D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
                                  Programmfenster.Klick(D, "List1_Click")
                                  D.BeginInvoke(Sub() D.BtnUebernehmen.PerformClick())
                              End If
                          End Sub, Sub() Programmfenster.Klick(N, "Command16_Click"))
        Programmfenster.Klick(N, "Command5_Click")
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1600"))
        Dim K = F.Konten_Info
        K.KontenZeile = FIMANParameter.GInt_Konto_Suche_Zeile
        K.KontenKlasse = FIMANParameter.GInt_Konto_Suche_Klasse
        K.Show()
        Assert.Equal(CInt(FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'MUELLER'", "NR", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)), FIMANKontenplan.KontoDB(K.KontenZeile, K.KontenKlasse).ad_ID)
        Assert.Equal("Müller Jürgen", K.Label16.Text)
        K.Close()
    End Sub

    ' Konten-Info, Adresse wählen: Übergabe Word puts the address's lines where Word (the stand-in) writes
    ' them, Word.txt in the documents folder, and ends the manager's dialog.
    <Fact>
    Public Sub Konten_Info_Uebergabe_Word_gibt_die_Adresszeilen_an_Word()
        Dim K = Konten_Info_Sonstiges()
        Dim Word = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Word.txt")
        Dim Vorher = If(File.Exists(Word), File.ReadAllText(Word).Length, 0)
        Dim D As Global.FENROLOR.DravenoMANager_Form = Nothing
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Not "Word".Equals(Fo.Tag) Then
                                  Fo.Tag = "Word"
                                  D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
                                  Programmfenster.Klick(D, "List1_Click")
                                  D.BeginInvoke(Sub() D.BtnUebergabeWord.PerformClick())
                              End If
                          End Sub, Sub() K.btnAdresse.PerformClick())
        D.Tag = Nothing
        Assert.Equal({"", "Müller Jürgen", "", "Hauptstraße 1", "", "10115 Berlin"}, File.ReadAllText(Word).Substring(Vorher).Split({Environment.NewLine}, StringSplitOptions.None).Take(6).ToArray())
        Assert.True(K.Enabled AndAlso F.Hauptmenue_MDIForm.Enabled)
        K.Close()
    End Sub

    ' Hilfe → Support, Mailen, service "Microsoft Outlook": the support mail lands in Outlook's outbox (the
    ' stand-in's Outlook/Postausgang) with its recipient, subject and text, and the program says it was sent.
    <Fact>
    Public Sub Support_Mail_ueber_Outlook_kommt_im_Postausgang_an()
        ModulAufrufe.Support_Aufrufen()
        Dim S = F.Support_Fenster
        S.Text5.Text = "Test Person"
        S.RichTextBox1.Text = "Bitte um Rückruf"
        Dim Postausgang = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Outlook", "Postausgang")
        Dim Vorher = If(Directory.Exists(Postausgang), Directory.GetFiles(Postausgang), New String() {})
        ' sent at 18 o'clock local time (a time zone chosen for it), where a 12-hour clock says 06
        Dim TZ = Environment.GetEnvironmentVariable("TZ")
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & (12 - (30 - Date.UtcNow.Hour) Mod 24).ToString("+0;-0;+0")) : TimeZoneInfo.ClearCachedData()
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Mail_Versand AndAlso Fo.Tag Is Nothing Then
                                  Fo.Tag = "Outlook"
                                  Dim V = CType(Fo, Mail_Versand)
                                  V.RbOutlook.Checked = True
                                  Programmfenster.Klick(V, "RadioButton1_Click")
                                  V.BeginInvoke(Sub() V.BtnMail.PerformClick())
                              End If
                          End Sub, Sub() S.btnMailen.PerformClick())
        Dim Stunde = Now.ToString("HH")
        Environment.SetEnvironmentVariable("TZ", TZ) : TimeZoneInfo.ClearCachedData()
        Dim Mail = File.ReadAllLines(Directory.GetFiles(Postausgang).Except(Vorher).Single())
        Assert.Equal("To: support@helpdesk.example", Mail(0))
        Assert.StartsWith("Subject: Support-Anforderung ", Mail(1))
        Assert.Equal(Stunde, Mail(1).Substring(Mail(1).Length - 5, 2))
        Assert.Contains("Ansprechpartner : Test Person", Mail)
        Assert.Contains("Beschreibung    : Bitte um Rückruf", Mail)
        Assert.Equal("Die eMail '" & Mail(1).Substring(9) & "' wurde abgesandt.", F.Hauptmenue_MDIForm.NotifyIcon1.BalloonTipText)
    End Sub

    ' Extras → Adressen: Mail schreiben sends a mail from the kept sender to the address's e-mail through the
    ' kept SMTP server, here one on 127.0.0.1 that takes one mail, and says so.
    <Fact>
    Public Sub Mail_schreiben_sendet_ueber_den_eingestellten_SMTP_Server()
        Dim Server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Server.Start()
        Dim Empfang = Threading.Tasks.Task.Run(
            Function()
                Using C = Server.AcceptTcpClient(), R As New StreamReader(C.GetStream()), W As New StreamWriter(C.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                    Dim Protokoll As New Text.StringBuilder
                    W.WriteLine("220 localhost")
                    Dim Zeile = R.ReadLine()
                    Do While Zeile IsNot Nothing AndAlso Not Zeile.StartsWith("QUIT")
                        Protokoll.AppendLine(Zeile)
                        If Zeile.StartsWith("DATA") Then
                            W.WriteLine("354 Daten")
                            Do : Zeile = R.ReadLine() : Protokoll.AppendLine(Zeile) : Loop Until Zeile Is Nothing OrElse Zeile = "."
                        End If
                        W.WriteLine("250 OK")
                        Zeile = R.ReadLine()
                    Loop
                    W.WriteLine("221 Ende")
                    Return Protokoll.ToString()
                End Using
            End Function)
        ' kept on Einstellungen → Mail (sender, server, port, SSL off), the support mail's dialog never opened
        FIBU_Modul.Einstellungen_Allgemein_aufrufen()
        Dim E = F.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Mail", True).Single()
        Dim Seite = E.conEinstellungen.Controls.OfType(Of Einstellungen_Mail)().Single()
        Dim T = Seite.Controls.OfType(Of TextBox)().ToArray()  ' Mailadresse, Mailtext, Absender, SMTP-Server, SMTP-Port
        T(2).Text = "fiman@test.example" : T(3).Text = "127.0.0.1" : T(4).Text = CType(Server.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        Seite.Controls.OfType(Of CheckBox)().Last().Checked = False
        Seite.Controls.OfType(Of Button)().Single().PerformClick()
        E.Close()
        FIMANMail.Parameter_eMail_laden(Nothing)
        Programmfenster.Klick(F.Hauptmenue_MDIForm, "rbAdressen_Click")
        Dim D = F.DravenoMANager_Form
        D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
        Programmfenster.Klick(D, "List1_Click")
        D.BtnMailSchreiben.PerformClick()
        Assert.True(Empfang.Wait(10000))
        Server.Stop()
        Assert.Contains("MAIL FROM:<fiman@test.example>", Empfang.Result)
        Assert.Contains("RCPT TO:<mueller@test.example>", Empfang.Result)
        Assert.Equal("Ihre Adresse wurde erfolgreich übergeben.", F.Hauptmenue_MDIForm.NotifyIcon1.BalloonTipText)
        D.BtnModul.PerformClick()
    End Sub

    ' Extras → Adressen: Neu after an address was shown leaves no address chosen, so Ändern and Löschen
    ' are off and the shown address's number is gone (they would overwrite or delete that address).
    <Fact>
    Public Sub Neu_nach_einer_gezeigten_Adresse_schaltet_Aendern_und_Loeschen_ab()
        Programmfenster.Klick(F.Hauptmenue_MDIForm, "rbAdressen_Click")
        Dim D = F.DravenoMANager_Form
        D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
        Programmfenster.Klick(D, "List1_Click")
        D.BtnNeu.PerformClick()
        Assert.False(D.BtnAendern.Enabled OrElse D.BtnLoeschen.Enabled)
        Assert.Equal("", D.lblDravenoNummer.Text)
        D.BtnModul.PerformClick()
    End Sub
End Class
