Imports FIMAN

' The screens the Rt Online Banking tab opens, and the mail window of Rt Hilfe -> Support.
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Bankingmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim Sammeln = Sub(Ansicht As String, C As Control) Maengel.AddRange(Beschriftung.Maengel(C).Select(Function(m) Ansicht & ": " & m))
        Lizenz_Modul.GBoo_Lizenz_Banking = True
        FIMANParameter.GBoo_Menues_anzeigen_HBCI = True

        ' Online-Banking ("banking"): each view its Start tab shows
        Ueberweisungs_Modul.Online_Bankung_aufrufen()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        Dim Ansichten As New List(Of Tuple(Of String, Auswahl, Control)) From {
            Tuple.Create(Of String, Auswahl, Control)("Übersicht", Auswahl.Uebersicht, F.PanUebersicht),
            Tuple.Create(Of String, Auswahl, Control)("Überweisungsauftrag", Auswahl.Formular, F.PanUeberweisung),
            Tuple.Create(Of String, Auswahl, Control)("Kontoauszug", Auswahl.Kontoauszug, F.PanKontoauszug),
            Tuple.Create(Of String, Auswahl, Control)("An- und Abmelden", Auswahl.Anmeldung, F.PanVerbindungAufbauen),
            Tuple.Create(Of String, Auswahl, Control)("Überweisungen ausführen", Auswahl.Ueberweisungen_ausfuehren, F.PanDurchzufUeberweisungen),
            Tuple.Create(Of String, Auswahl, Control)("letzter Auszug", Auswahl.Letzter_Auszug, F.PanLetzterKontoauszug),
            Tuple.Create(Of String, Auswahl, Control)("Depotauszug", Auswahl.Depotauszug, F.PanDepotauszug),
            Tuple.Create(Of String, Auswahl, Control)("Assistent aufrufen", Auswahl.Assistent, F.PanAssistent)}
        For Each A In Ansichten
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(A.Item2)
            Application.DoEvents()
            Sammeln(A.Item1, A.Item3)
        Next

        ' DTA (per Diskette): its assistant, read while it is open
        Dim DTA As New Timer With {.Interval = 300}
        AddHandler DTA.Tick, Sub()
                                 DTA.Stop()
                                 Dim Assistent = Application.OpenForms.OfType(Of überweisungen_DTA_Assistent)().Single()
                                 Sammeln("DTA", Assistent)
                                 Assistent.Close()
                             End Sub
        DTA.Start()
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.DTA)

        ' Überweisungs-Datenbank ("datenbank") and its assistant window
        Ueberweisungs_Modul.Überweisung_Datenbank_aufrufen(New ListView)
        Application.DoEvents()
        Sammeln("Datenbank", FIMAN.My.MyProject.Forms.Überweisungs_Datenbank)
        FIMAN.My.MyProject.Forms.Überweisungs_Datenbank.Hilfe_Assistent(False)
        Application.DoEvents()
        Sammeln("Datenbank-Assistent", FIMAN.My.MyProject.Forms.Überweisungs_Datenbank_Assistent)

        ' Bankkonten verwalten ("bankkonten"), HBCI-Monitor, DDBAC-Check
        Stammdat_Modul.BankkontenVerwalten_aufrufen()
        Application.DoEvents()
        Sammeln("Bankkonten", FIMAN.My.MyProject.Forms.Bankkonten_Verwalten_Form)
        ModulAufrufe.Aufrufen_HBCI_Monitor()
        Application.DoEvents()
        Sammeln("HBCI-Monitor", FIMAN.My.MyProject.Forms.HBCI_Monitor)
        ModulAufrufe.Aufrufen_DDBAC_Check()
        Application.DoEvents()
        Sammeln("DDBAC-Check", FIMAN.My.MyProject.Forms.DDBAC_Check)

        ' Homebanking-Kontakte ("ddbackontakte"): the banking component's contacts panel, read while it is open
        Dim Kontakte As New Timer With {.Interval = 300}
        AddHandler Kontakte.Tick, Sub()
                                      Kontakte.Stop()
                                      Dim Panel = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Text = "Homebanking-Kontakte")
                                      Sammeln("Homebanking-Kontakte", Panel)
                                      Panel.Close()
                                  End Sub
        Kontakte.Start()
        Ueberweisungs_Modul.DDBACKontakte_aufrufen()

        ' eMail versenden, as Support's Mailen opens it without a mail service set
        FIMANMail.GStr_eMail_Titel = "Support-Meldung"
        Dim Mail = FIMAN.My.MyProject.Forms.Mail_Versand
        Mail.Show()
        Application.DoEvents()
        Sammeln("eMail versenden", Mail)
        Lizenz_Modul.Lizenz_Laden()

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
