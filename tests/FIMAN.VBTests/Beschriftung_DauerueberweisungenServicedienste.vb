Imports FIMAN

' The Dauer Überweisungen page of Dauerbuchungen (each box captioned, each choice reads what
' its code stores) and the Online-Banking window's Service-Dienste view (each group captioned, each
' version and language choice reads what it sets).
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Dauerueberweisungen_und_Servicedienste_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Lizenz_Modul.GBoo_Lizenz_Banking = True
        FIMANParameter.GBoo_Menues_anzeigen_HBCI = True
        Try
            FIBU_Modul.Dauerbuchungen_aufrufen()
            Programmfenster.Klick(F.Dauer_Buchungen, "BtnDauerUeberweisungen_Click_1")
            Maengel.AddRange(Beschriftung.Maengel(F.Dauer_Buchungen).Select(Function(m) "Dauer Überweisungen: " & m))
            ' the SEPA choice shows the recipient's IBAN and BIC in place of account and BLZ
            F.Dauer_Buchungen.chkAusfuehrenAuslandsueberweisungDB.Checked = True
            Maengel.AddRange(Beschriftung.Maengel(F.Dauer_Buchungen.Panel1).Select(Function(m) "Dauer Überweisungen SEPA: " & m))
            Dim Rhythmus = {F.Dauer_Buchungen.Option70, F.Dauer_Buchungen.Option71, F.Dauer_Buchungen.Option72, F.Dauer_Buchungen.Option73, F.Dauer_Buchungen.Option74, F.Dauer_Buchungen.Option75}
            If String.Join("/", Rhythmus.Select(Function(R) R.Text)) <> "jährlich/halbjährlich/vierteljährlich/monatlich/wöchentlich/täglich" Then Maengel.Add("rhythm 0..5 reads " & String.Join("/", Rhythmus.Select(Function(R) R.Text)))

            Ueberweisungs_Modul.Online_Bankung_aufrufen()
            Dim U = F.Überweisungen_Formular
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Uebersicht)
            U.btnService.PerformClick()
            Application.DoEvents()
            Maengel.AddRange(Beschriftung.Maengel(U.PanServiceDienste).Select(Function(m) "Service-Dienste: " & m))
            For Each G In {U.GroupBox1, U.GroupBox2, U.Picture4}
                If G.Text.Trim() = "" Then Maengel.Add("Service-Dienste: " & G.Name & " without caption")
            Next
            ' each version and language choice, clicked, sets what it reads
            Dim Versionen As New Dictionary(Of Integer, String) From {{0, "Standard"}, {200, "HBCI 2.0"}, {201, "HBCI 2.0.1"}, {210, "HBCI 2.1"}, {220, "HBCI 2.2"}, {300, "FinTS 3.0"}}
            For Each V In {U.HBCI_Version0, U.HBCI_Version1, U.HBCI_Version2, U.HBCI_Version3, U.HBCI_Version4, U.HBCI_Version5}
                V.PerformClick()
                If V.Text <> Versionen(HBCINet.BAC.HBCIVersion) Then Maengel.Add(V.Name & " sets " & HBCINet.BAC.HBCIVersion & " but reads """ & V.Text & """")
            Next
            Dim Sprachen = {"Standard", "Deutsch", "Englisch", "Französisch"}
            For Each S In {U.HBCI_Sprache0, U.HBCI_Sprache1, U.HBCI_Sprache2, U.HBCI_Sprache3}
                S.PerformClick()
                If S.Text <> Sprachen(CInt(HBCINet.BAC.Language)) Then Maengel.Add(S.Name & " sets " & HBCINet.BAC.Language.ToString() & " but reads """ & S.Text & """")
            Next
        Finally
            Lizenz_Modul.Lizenz_Laden()
            Programmfenster.Schliessen()
        End Try
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub

    ' A standing transfer made from the captions after another keeps the rhythm the page shows for it
    ' (Hinzufügen leaves monatlich chosen for the next one).
    <Fact>
    Public Sub Dauerueberweisung_speichert_den_gezeigten_Rhythmus()
        Dim D = FIMAN.My.MyProject.Forms.Dauer_Buchungen
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            FIBU_Modul.Dauerbuchungen_aufrufen()
            Programmfenster.Klick(D, "BtnDauerUeberweisungen_Click_1")
            Dim Eingeben = Sub(Name As String)
                               D.chkAusfuehrenAuslandsueberweisungDB.Checked = True
                               D.txtEmpfaengerName.Text = Name : D.txtEmpfaengerIBANDB.Text = "DE02120300000000202051" : D.txtEmpfaengerBICDB.Text = "BYLADEM1001" : D.txtBetrag.Text = "500"
                           End Sub
            Eingeben("Vermieter") : D.Option72.PerformClick() : Programmfenster.Klick(D, "BtnHinzufuegen_Click")
            Assert.True(D.Option73.Checked)
            Eingeben("Verein") : Programmfenster.Klick(D, "BtnHinzufuegen_Click")
            Dim Liste = FIMANUeberweisung.DauerListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, FENROLOR.Konstanten.UeberweisungSortierung_Standard())
            Assert.Equal(2, Liste.Single(Function(U) U.EMPFAENGER_NAME.Trim = "Vermieter").ZEIT_RHYMTMUS)
            Assert.Equal(3, Liste.Single(Function(U) U.EMPFAENGER_NAME.Trim = "Verein").ZEIT_RHYMTMUS)
        Finally
            Lizenz_Modul.Lizenz_Laden()
            Programmfenster.Schliessen()
        End Try
    End Sub
End Class
