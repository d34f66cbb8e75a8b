Imports System.IO
Imports FIMAN

' A test client whose chart of accounts holds one bank account (1200) set up for HBCI, as the
' transfer screen lists the ordering accounts from it.
' The program's main window, shown once as after a client was loaded (so the openers' MDI children
' load), its timers stopped: no background price update or reminder in tests. German number and
' date formats, as the program expects them.
Public Module Programmfenster
    Public Sub Zeigen()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        FIMANParameter.GBoo_ProgrammGeStartet = True
        FIMAN_DB.GBoo_Datenbank_geoeffnet = True
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        If Not H.Visible Then H.Show()
        H.TimerDemoUndKurse.Enabled = False : H.TimerTermine.Enabled = False : H.TimerHost.Enabled = False
    End Sub

    ''' <summary>Runs a form's private event handler (e.g. "List1_Click") as a click on it does.</summary>
    Public Sub Klick(Ziel As Object, Methode As String)
        Ziel.GetType().GetMethod(Methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ziel, {Ziel, EventArgs.Empty})
    End Sub

    ''' <summary>Closes the windows the tests opened, the main window last; logging off again.</summary>
    Public Sub Schliessen()
        FIMANParameter.GBoo_Info_Zeile_Log = False
        For Each F In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            F.Dispose()
        Next
    End Sub
End Module

Public Class BankMandant
    Inherits TestMandant

    Public Const HBCI_Konto As String = "4711 Testbank"

    Public Sub New()
        For Zeile = 0 To 330
            For Klasse = 0 To 9
                FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = "", .Kurzzeichen = ""}
            Next
        Next
        FIMANKontenplan.KontoDB(0, 1) = New FIMANKontenplan With {.Nummer = "1200", .Kurzzeichen = "Bank", .Namen1 = "Bank", .Konto_belegt = 1, .Klasse = 1,
            .Bank = "Testbank", .BLZ = "10020030", .Kontonummer = "4711", .IBAN = "DE02100200300000004711", .BIC = "TESTDEBBXXX", .BankingHBCI = True, .BankingHBCI_Text = HBCI_Konto}
        FIBU_Modul.KontenplanDatenbank_speichern_komplett_neu("2024", Server)
        ' One homebanking contact with its account in the banking component, as its contact wizard leaves it.
        Dim Kontakt = CType(New BankingApplicationComponents.BACBankingClass().NewCustomer(280, "10020030", "kunde1"), BankingApplicationComponents.BACContact)
        Kontakt.Accounts.Add(New BankingApplicationComponents.BACAccountClass With {.AccountNumber = "4711", .BankCode = "10020030", .CountryCode = "280",
            .CustomerID = "kunde1", .Currency = "EUR", .IBAN = "DE02100200300000004711", .BIC = "TESTDEBBXXX"})
        Kontakt.Save()
        Lizenz_Modul.Lizenz_Laden()                 ' as at program start: demo, no module licence
        Zugriffe_Modul.User_Grundanlage()
        FIMANParameter.GBoo_Info_Zeile_Log = True
        ' The DDBAC assistant switched off, as its own check box leaves it (it would ask modally).
        INIFile.Schreiben("Assistenten", "DDBAC_Assistent", False, 4)
        Programmfenster.Zeigen()
    End Sub

    ''' <summary>The program's error log of this client ("" while nothing went wrong).</summary>
    Public Function Fehlerlog() As String
        Dim Datei = Verzeichnis & FENROLOR.Konstanten.Fehler_Log()
        Return If(File.Exists(Datei), File.ReadAllText(Datei), "")
    End Function
End Class

' Überweisungen / Online-Banking: the transfer screen the menu opens, a transfer entered on it and
' handed through HBCINet.BAC to the banking stand-in, and the licence gates of the openers.
Public Class BankingJobTests
    Implements IClassFixture(Of BankMandant), IDisposable

    Private ReadOnly M As BankMandant

    Public Sub New(M As BankMandant)
        Me.M = M
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    <Fact>
    Public Sub Ueberweisung_erfassen_und_ueber_HBCI_ausfuehren()
        ' The menu's opener stops in demo: no banking licence.
        Ueberweisungs_Modul.Online_Bankung_aufrufen()
        Assert.False(Ueberweisungs_Modul.GBoo_Überweisungen_Formular_Anzeige)

        ' The screen it opens, as it opens it; the contact comes from the banking component.
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.WindowState = FormWindowState.Maximized
        F.Show()
        Assert.True(Ueberweisungs_Modul.GBoo_Überweisungen_Formular_Anzeige)
        Assert.Equal("4711", F.CbKontonummer.Text)
        Assert.Equal("kunde1", F.txtCustomerID.Text)
        Assert.False(F.btnBeginDialog.Enabled)               ' demo: no online dialog

        ' Start-Tab: form (its fields shown), new, fill in, add; twice
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Formular)
        Assert.True(F.txtBetrag.Visible AndAlso F.txtBetrag.FindForm() Is F)
        For Each Betrag In {"12,50", "10,00"}
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Neu)
            F.cboKreditinstitutAuftraggeber.SelectedIndex = 0
            Assert.Equal("HBCI:" & BankMandant.HBCI_Konto, F.cboVerfahren.Text)
            F.txtEmpfaenger.Text = "Max Muster"
            F.txtEmpfaengerIBAN.Text = "DE89370400440532013000"
            F.txtBetrag.Text = Betrag
            F.txtVerw1.Text = "Miete"
            F.Währung.Text = "EUR"
            F.chkTransaktionDurchfuehren.Checked = True
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Next
        Assert.Equal(2, F.LvUeberweisungen.Items.Count)

        ' The second one picked in the list and deleted (its question answered "Ja"), the first
        ' picked and changed.
        Dim Waehlen = Sub(Nr As Integer)
                          F.LvUeberweisungen.Items.Cast(Of ListViewItem).First(Function(i) CInt(i.Tag) = Nr).Selected = True
                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.LvUeberweisungen, {EventArgs.Empty})
                      End Sub
        Dim Ja As New Timer With {.Interval = 200}
        AddHandler Ja.Tick, Sub()
                                For Each Fo As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                    Fo.Controls.OfType(Of Button).First(Function(b) b.Text.Contains("Ja") OrElse b.Text.Contains("Yes")).PerformClick()
                                Next
                            End Sub
        Waehlen(FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Last().NR)
        Ja.Start()
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Loeschen)
        Ja.Stop()
        Waehlen(FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single().NR)
        Assert.Equal("12,50", F.txtBetrag.Text)
        F.txtBetrag.Text = "15,00"
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Aendern)
        Dim Auftrag = FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single()
        Assert.Equal(15.0, Auftrag.BETRAG)
        Assert.True(Auftrag.AUSFUEHREN_HBCI)
        Assert.Equal(1, F.LvUeberweisungen.Items.Count)

        ' Start-Tab "ausführen" in demo: no dialog is open, the transfer is not sent.
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Ueberweisungen_ausfuehren)
        F.cboKontoAusfuehren.Text = BankMandant.HBCI_Konto
        Assert.True(F.Überweisungen_durchführen_HBCI_Einzel(Auftrag, Auftrag.AUFTRAGGEBER_KONTO).AUSFUEHREN_HBCI)
        Assert.DoesNotContain("TypeLoad", M.Fehlerlog())

        ' With the contact's dialog open, as the login of the full version opens it, the stand-in
        ' takes the SEPA transfer and it is stored as done.
        HBCINet.BAC.NewDialogUI(HBCINet.BAC.Contact)
        HBCINet.BAC.Dialog.BeginDialog(BankingApplicationComponents.BACDialogTypes.bacDialogStandard, HBCINet.BAC.CustomerID, Nothing)
        F.Überweisungen_durchführen_HBCI_Einzel(Auftrag, Auftrag.AUFTRAGGEBER_KONTO)
        Assert.Contains("Auftrag entgegengenommen. (0010)", F.lbProtokoll.Items.Cast(Of String))
        Dim Gesendet = FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single()
        Assert.False(Gesendet.AUSFUEHREN_HBCI)
        Assert.Equal(1, Gesendet.UEBERWEISUNG_DURCHGEFUEHRT)
        HBCINet.BAC.ReleaseDialog()
        ' The executed transfer deleted as done, as the question after the run deletes it.
        Ueberweisungs_Modul.Überweisungen_löschen(Gesendet, True)
        Assert.DoesNotContain(FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR"), Function(u) u.NR = Gesendet.NR)
    End Sub

    ' The transfer to Name in the transfer database's archive.
    Private Function Archiviert(Name As String) As FIMANÜberweisungen
        Return FIMANÜberweisungen.ReadListe(M.Server, M.Mandant, "", "EMPF_NAME").Single(Function(a) a.EMPF_NAME = Name)
    End Function

    ' A click on the archived transfer to Name in the transfer database's tree.
    Private Sub Im_Archiv_waehlen(F As FENROLOR.Überweisungs_Datenbank, Name As String)
        Dim Knoten = F.trvUeberweisungen.Nodes.Find(Archiviert(Name).NR.ToString(), True).Single()
        F.GetType().GetMethod("trvUeberweisungen_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.trvUeberweisungen, New TreeNodeMouseClickEventArgs(Knoten, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>The transfer database as "datenbank" on the banking tab opens it, behind the banking licence.</summary>
    Private Shared Function Datenbank_oeffnen() As FENROLOR.Überweisungs_Datenbank
        Lizenz_Modul.GBoo_Lizenz_Banking = True
        Try
            Ueberweisungs_Modul.Überweisung_Datenbank_aufrufen(New ListView)
        Finally
            Lizenz_Modul.GBoo_Lizenz_Banking = False
        End Try
        Return FIMAN.My.MyProject.Forms.Überweisungs_Datenbank
    End Function

    ' The transfer database ("datenbank" on the banking tab) opens on the client's SQL Server
    ' Compact database and keeps a template entered on it.
    <Fact>
    Public Sub Ueberweisungs_Datenbank_oeffnet_und_behaelt_eine_Vorlage()
        Dim F = Datenbank_oeffnen()
        Assert.True(F.Visible)
        Assert.NotEqual(F.trvUeberweisungen.BackColor, F.trvUeberweisungen.ForeColor)   ' its nodes readable
        F.txtEmpfaengerName.Text = "Vermieter"
        F.txtBetrag.Text = "750,00"
        F.txtVerwendungszweck1.Text = "Miete"
        F.txtDatum.Text = "01.03.2024"
        Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim Vorlage = FIMANÜberweisungen.ReadListe(M.Server, M.Mandant, "", "EMPF_NAME").Single()
        Assert.Equal({"Vermieter", "Miete", "EUR"}, {Vorlage.EMPF_NAME, Vorlage.VERW1, Vorlage.WAEHRUNG})
        Assert.Equal(750.0, Vorlage.BETRAG)
        Assert.Equal(New Date(2024, 3, 1).ToOADate(), Vorlage.DATUM)
    End Sub

    ' An archived transfer picked in the transfer database shows its amount with the currency;
    ' Überweisung ändern keeps it, and Überweisung durchführen (the ribbon's first action) queues
    ' the transfer with amount and currency.
    <Fact>
    Public Sub Ueberweisungs_Datenbank_aendern_und_durchfuehren_behalten_den_Betrag()
        Dim F = Datenbank_oeffnen()
        F.txtEmpfaengerName.Text = "Stadtwerke"
        F.txtBetrag.Text = "95,50"
        F.txtVerwendungszweck1.Text = "Strom"
        F.txtDatum.Text = "01.04.2024"
        Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim Archiv = Function() Archiviert("Stadtwerke")
        Try
            Im_Archiv_waehlen(F, "Stadtwerke")
            Assert.Equal("95,50 EUR", F.txtBetrag.Text)
            Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Aendern)
            Assert.Equal(95.5, Archiv().BETRAG)

            Im_Archiv_waehlen(F, "Stadtwerke")
            Klick(F, "Überweisungs_Datenbank_Activated")
            Klick(FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm, "rbAktion1_Click")
            Dim Auftrag = FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single(Function(u) u.EMPFAENGER_NAME = "Stadtwerke")
            Assert.Equal(95.5, Auftrag.BETRAG)
            Assert.Equal("EUR", Auftrag.WAEHRUNG)               ' the HBCI run refuses an order without EUR
            Assert.Equal("Strom", Auftrag.VERWENDUNGSZWECK1)
            ' With the date field empty, as Neu leaves it, the transfer is queued for today.
            F.txtDatum.Text = ""
            Klick(FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm, "rbAktion1_Click")
            Assert.Contains(FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR"), Function(u) u.EMPFAENGER_NAME = "Stadtwerke" AndAlso u.TERMIN_DATUM = Today)
        Finally
            ' The other tests of this class count the transfers and the archive.
            FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Where(Function(u) u.EMPFAENGER_NAME = "Stadtwerke").ToList().ForEach(Sub(u) u.EinzelLoeschen(M.Server, M.Mandant))
            FIMANÜberweisungen.Delete(Archiv().NR, M.Server, M.Mandant)
        End Try
    End Sub

    ' Überweisung ändern in the transfer database keeps a new recipient IBAN and BIC.
    <Fact>
    Public Sub Ueberweisungs_Datenbank_aendern_behaelt_die_neue_IBAN()
        Dim F = Datenbank_oeffnen()
        F.txtEmpfaengerName.Text = "Gaswerk"
        F.txtBetrag.Text = "40,00"
        F.txtEmpfaengerIBAN.Text = "DE02100200300000004711"
        F.txtDatum.Text = "01.05.2024"
        Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim Archiv = Function() Archiviert("Gaswerk")
        Try
            Im_Archiv_waehlen(F, "Gaswerk")
            F.txtEmpfaengerIBAN.Text = "DE89370400440532013000"
            F.txtEmpfaengerBIC.Text = "COBADEFFXXX"
            Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Aendern)
            Assert.Equal({"DE89370400440532013000", "COBADEFFXXX"}, {Archiv().EMPF_IBAN.Trim(), Archiv().EMPF_BIC.Trim()})
            ' A date that is no date: the error is shown and nothing is stored.
            Im_Archiv_waehlen(F, "Gaswerk")
            F.txtBetrag.Text = "41,00"
            F.txtDatum.Text = "31.02.2024"
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.OK, Sub() Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Aendern))
            Assert.Equal(40.0, Archiv().BETRAG)
            ' A click on the node above it after it was read: the form is cleared, and change and
            ' delete are not offered.
            Im_Archiv_waehlen(F, "Gaswerk")
            Dim Gruppe = F.trvUeberweisungen.Nodes.Find(Archiv().NR.ToString(), True).Single().Parent
            F.GetType().GetMethod("trvUeberweisungen_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.trvUeberweisungen, New TreeNodeMouseClickEventArgs(Gruppe, MouseButtons.Left, 1, 0, 0)})
            Klick(F, "trvUeberweisungen_Click")
            Assert.Equal("", F.txtEmpfaengerName.Text)
            Assert.False(FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.rbLoeschen.Visible)
        Finally
            ' The other tests of this class count the archive.
            FIMANÜberweisungen.Delete(Archiv().NR, M.Server, M.Mandant)
        End Try
    End Sub

    ' A template kept without a recipient name (listed first) shows in the transfer database's tree.
    <Fact>
    Public Sub Ueberweisungs_Datenbank_zeigt_eine_Vorlage_ohne_Empfaengernamen()
        Dim F = Datenbank_oeffnen()
        F.txtBetrag.Text = "10,00"
        F.txtVerwendungszweck1.Text = "Spende"
        F.txtDatum.Text = "01.06.2024"
        Ueberweisungs_Modul.Banking_DB_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim Vorlage = Archiviert("")
        Try
            Assert.Single(F.trvUeberweisungen.Nodes.Find(Vorlage.NR.ToString(), True))
        Finally
            ' The other tests of this class count the archive.
            FIMANÜberweisungen.Delete(Vorlage.NR, M.Server, M.Mandant)
        End Try
    End Sub

    ' DTA on the banking tab: the file for the own bank picked in its assistant, and the transfer
    ' archived with that bank's name, BLZ, IBAN and BIC in their columns. Questions answered "Nein".
    <Fact>
    Public Sub DTA_archiviert_die_Bank_des_Auftraggebers()
        Dim Bank As New FIMANEigeneBank With {.Bezeichnung = "Giro", .Bank = "Sparkasse", .BLZ = "20050550", .Konto = "1234567890", .IBAN = "DE12200505501234567890", .BIC = "SPKADEXXXXX", .Nummer = "1200"}
        Bank.Add(M.Server, M.Mandant)
        Dim Auftrag As New FIMANUeberweisung With {.AUFTRAGGEBER_BANK = "Sparkasse", .EMPFAENGER_NAME = "DTA-Empfänger", .BETRAG = 12.5, .WAEHRUNG = "EUR"}
        Auftrag.NR = Auftrag.EinzelHinzufuegen(M.Server, M.Mandant)
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        Ueberweisungs_Modul.GStr_DTA_LW = M.Verzeichnis
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is überweisungen_DTA_Assistent Then
                                  Fo.Controls.OfType(Of Button).First(Function(b) b.Text = "Durchführen").PerformClick()
                              Else
                                  Fo.DialogResult = If(Fo.Controls.OfType(Of Button).Count() > 1, DialogResult.No, DialogResult.OK)
                              End If
                          End Sub, Sub() Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.DTA))
        Assert.True(File.Exists(M.Verzeichnis & "DTAUS0"))
        Dim Archiv = FIMANÜberweisungen.ReadListe(M.Server, M.Mandant, "", "EMPF_NAME").Single(Function(a) a.EMPF_NAME = "DTA-Empfänger")
        Assert.Equal({"Sparkasse", "20050550", "DE12200505501234567890", "SPKADEXXXXX", "1234567890"},
                     {Archiv.AUFTR_BANK, Archiv.AUFTR_BLZ, Archiv.AUFTR_IBAN, Archiv.AUFTR_BIC, Archiv.AUFTR_KONTO})
        ' The other tests of this class count the transfers and the archive.
        FIMANÜberweisungen.Delete(Archiv.NR, M.Server, M.Mandant)
        Auftrag.EinzelLoeschen(M.Server, M.Mandant)
    End Sub

    <Fact>
    Public Sub Banking_Oeffner_ohne_Lizenz_und_Homebanking_Kontakte()
        Dim Offen = Function(Name As String) Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = Name)
        ' HBCI monitor, DDBAC check and the transfer database need the banking licence.
        ModulAufrufe.Aufrufen_HBCI_Monitor()
        ModulAufrufe.Aufrufen_DDBAC_Check()
        Ueberweisungs_Modul.Überweisung_Datenbank_aufrufen(Nothing)
        Assert.False(Offen("HBCI_Monitor") OrElse Offen("DDBAC_Check") OrElse Offen("Überweisungs_Datenbank"))
        ' The homebanking contacts go to the component's contacts panel, which lists the contact.
        Dim Gelistet As String = ""
        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fo As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Homebanking-Kontakte").ToList()
                                     Gelistet = String.Join("|", Fo.Controls.OfType(Of ListBox).Single().Items.Cast(Of String))
                                     Fo.Close()
                                 Next
                             End Sub
        Uhr.Start()
        Ueberweisungs_Modul.DDBACKontakte_aufrufen()
        Uhr.Stop()
        Assert.Contains("10020030 / kunde1", Gelistet)
    End Sub

    ' Anmelden and Homebanking-Kontakte set up the banking component through BAC.GetBanking: the
    ' component they go on with carries the program's FinTS product registration.
    <Fact>
    Public Sub Banking_Komponente_traegt_die_Produktregistrierung()
        HBCINet.BAC.GetBanking()
        Dim Banking = CType(HBCINet.BAC.Banking, BankingApplicationComponents.IBACBanking3)
        Assert.Equal(FENROLOR.Konstanten.FinTS_Produktregistrierungsnummer(), Banking("ProductName"))
        Assert.Equal(FENROLOR.Konstanten.FinTS_Produktregistrierungsnummer(), Banking("CustomizeUI"))
    End Sub

    ' The message buffer's Hash sits in the same native slot whether it is called through
    ' IBACMessageBuffer or IBACMessageBuffer2, which derives from it and adds only UpdateHNHBK.
    <Fact>
    Public Sub Nachrichtenpuffer_Hash_hat_in_beiden_Schnittstellen_denselben_Platz()
        Dim Platz = Function(T As Type) Runtime.InteropServices.Marshal.GetComSlotForMethodInfo(T.GetMethod("Hash"))
        Assert.Equal(Platz(GetType(BankingApplicationComponents.IBACMessageBuffer2)), Platz(GetType(BankingApplicationComponents.IBACMessageBuffer)))
    End Sub

    ' Überweisungen ausführen: a queued SEPA transfer run from the view, as its buttons run it.
    ' In the demo Anmelden Ausführen shows the login view and Ausführen stays off (no dialog can be
    ' opened); with the dialog open as the full version's login opens it, Beleg and Ausführen send
    ' the order to the banking stand-in and its answer stands in the view's protocol.
    <Fact>
    Public Sub Ueberweisung_in_der_Ansicht_ausfuehren()
        In_der_Ansicht_ausfuehren()
    End Sub

    ' HBCI-Monitor: opened as the banking tab's button opens it (behind the banking licence), its
    ' box shows the stand-in's answer to the transfer run from the view.
    <Fact>
    Public Sub HBCI_Monitor_zeigt_den_Dialog()
        Lizenz_Modul.GBoo_Lizenz_Banking = True
        Try
            ModulAufrufe.Aufrufen_HBCI_Monitor()
        Finally
            Lizenz_Modul.GBoo_Lizenz_Banking = False
        End Try
        In_der_Ansicht_ausfuehren()
        Dim Trace = CType(FIMAN.My.MyProject.Forms.HBCI_Monitor.Controls("txtTrace"), TextBox)
        Assert.Contains("Antwort: Auftrag entgegengenommen. (0010)", Trace.Text)
        Assert.True(Trace.Multiline)
        ' The transfer sent: recipient, IBAN, amount and purpose of its SEPA order.
        Assert.Contains("<EmpfaengerName1>Stadtwerke</EmpfaengerName1><IBAN1>DE89370400440532013000</IBAN1>", Trace.Text)
        Assert.Contains("<Betrag1>95,50</Betrag1><Waehrung1>EUR</Waehrung1><Verwendungszweck1>Strom</Verwendungszweck1>", Trace.Text)
    End Sub

    Private Sub In_der_Ansicht_ausfuehren()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.WindowState = FormWindowState.Maximized
        F.Show()
        Dim Auftrag As New FIMANUeberweisung With {.AUFTRAGGEBER_BANK = "Testbank", .AUFTRAGGEBER_KONTO = "4711", .EMPFAENGER_NAME = "Stadtwerke",
            .EMPFAENGER_IBAN = "DE89370400440532013000", .BETRAG = 95.5, .WAEHRUNG = "EUR", .VERWENDUNGSZWECK1 = "Strom", .TERMIN_DATUM = Today,
            .BANKMETHODE = "HBCI:" & BankMandant.HBCI_Konto, .AUSFUEHREN_HBCI = True, .AUSFUEHREN_SEPA = True}
        Auftrag.NR = Auftrag.EinzelHinzufuegen(M.Server, M.Mandant)
        Try
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Ueberweisungen_ausfuehren)
            F.cboKontoAusfuehren.Text = BankMandant.HBCI_Konto
            F.btnAnmeldenAusfuehren.PerformClick()
            Assert.True(F.PanVerbindungAufbauen.Visible)
            Assert.False(F.btnAusfuehren.Enabled)                 ' demo: no dialog, nothing is sent

            HBCINet.BAC.NewDialogUI(HBCINet.BAC.Contact)
            HBCINet.BAC.Dialog.BeginDialog(BankingApplicationComponents.BACDialogTypes.bacDialogStandard, HBCINet.BAC.CustomerID, Nothing)
            F.GetType().GetMethod("UpdateGUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Ueberweisungen_ausfuehren)
            F.TxtBelegDurchfuehrung.Text = "B-56"
            ' Its questions (book the transfers? delete them?) answered "Nein".
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.No, Sub() F.btnAusfuehren.PerformClick())
            Assert.Contains("Auftrag entgegengenommen. (0010)", F.LbDurchgefuehrteUeberweisungen.Items.Cast(Of String))
            Dim Gesendet = FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single(Function(u) u.NR = Auftrag.NR)
            Assert.Equal(1, Gesendet.UEBERWEISUNG_DURCHGEFUEHRT)
            Assert.False(Gesendet.AUSFUEHREN_HBCI)
        Finally
            HBCINet.BAC.ReleaseDialog()
            ' The other tests of this class count the transfers.
            Auftrag.EinzelLoeschen(M.Server, M.Mandant)
        End Try
    End Sub

    ' Überweisungen buchen (the run's question "buchen?" answered "Ja"): after a transfer booked on
    ' 1200/1200, one whose accounts are not in the chart is not booked.
    <Fact>
    Public Sub Ueberweisungen_buchen_ohne_Konten_bucht_nicht()
        Dim Auftraege = {"1200", "8888"}.Select(Function(Konto) New FIMANUeberweisung With {.EMPFAENGER_NAME = "Buchen " & Konto, .BETRAG = 20, .WAEHRUNG = "EUR",
            .TERMIN_DATUM = Today, .Konto_Soll_Erstellung = Konto, .Konto_Haben_Erstellung = Konto, .BUCHEN = True, .UEBERWEISUNG_DURCHGEFUEHRT = 1}).ToList()
        Auftraege.ForEach(Sub(A) A.NR = A.EinzelHinzufuegen(M.Server, M.Mandant))
        Try
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = If(Fo.Controls.OfType(Of Button).Count() > 1, DialogResult.Yes, DialogResult.OK),
                              Sub() Ueberweisungs_Modul.Überweisungen_buchen("B-76", "15.03", New ListView, Today, False))
            Dim Gespeichert = FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR")
            Assert.False(Gespeichert.Single(Function(u) u.NR = Auftraege(0).NR).BUCHEN)
            Assert.True(Gespeichert.Single(Function(u) u.NR = Auftraege(1).NR).BUCHEN)
        Finally
            ' The other tests of this class count the transfers and the archive.
            Auftraege.ForEach(Sub(A) A.EinzelLoeschen(M.Server, M.Mandant))
            FIMANÜberweisungen.ReadListe(M.Server, M.Mandant, "", "EMPF_NAME").Where(Function(a) a.EMPF_NAME.StartsWith("Buchen ")).ToList().ForEach(Sub(a) FIMANÜberweisungen.Delete(a.NR, M.Server, M.Mandant))
        End Try
    End Sub

    ' Übersicht -> Neuer Kontakt: one click, one contact wizard (its first question cancelled).
    <Fact>
    Public Sub Neuer_Kontakt_oeffnet_einen_Assistenten()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Uebersicht)
        Dim Assistenten As New HashSet(Of Form)
        Meldung.MitDialog(Sub(Fo)
                              If Fo.Text <> "Neuer Kontakt" Then Return
                              Assistenten.Add(Fo)
                              Fo.DialogResult = DialogResult.Cancel
                          End Sub, Sub() F.btnDiensteNeuerKontakt.PerformClick())
        Assert.Equal(1, Assistenten.Count)
    End Sub

    ' Übersicht: each HBCI account of the chart of accounts is listed with its own stored balance.
    <Fact>
    Public Sub Uebersicht_zeigt_den_Kontostand_jedes_Kontos()
        FIMANKontenplan.KontoDB(1, 1) = New FIMANKontenplan With {.Nummer = "1210", .Kurzzeichen = "Spar", .Namen1 = "Sparkonto", .Konto_belegt = 1, .Klasse = 1,
            .Bank = "Testbank", .BLZ = "10020030", .Kontonummer = "4712", .BankingHBCI = True, .BankingHBCI_Text = "4712 Testbank"}
        FIBU_Modul.KontenplanDatenbank_speichern("2024", 1, 1, M.Server)
        FENROLOR.FENROLORSettings.SettingSchreiben("HSK.1200.HBCI_Summe_neu", "HBCI Summe neu", M.Server, Str(100.5), M.Mandant)
        FENROLOR.FENROLORSettings.SettingSchreiben("HSK.1210.HBCI_Summe_neu", "HBCI Summe neu", M.Server, Str(-20), M.Mandant)
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Try
            F.Show()
            Assert.Equal({"100,50", "-20,00"}, F.LvKontouebersicht.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(5).Text))
        Finally
            ' The other tests of this class know the one HBCI account.
            FIMANKontenplan.KontoDB(1, 1) = New FIMANKontenplan With {.Nummer = "", .Kurzzeichen = ""}
            FIBU_Modul.KontenplanDatenbank_speichern("2024", 1, 1, M.Server)
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub IBAN_Pruefziffer()
        Assert.True(Ueberweisungs_Modul.IBANOK("DE89 3704 0044 0532 0130 00"))
        Assert.False(Ueberweisungs_Modul.IBANOK("DE88370400440532013000"))   ' wrong check digits
        Assert.False(Ueberweisungs_Modul.IBANOK("DE89-3704"))                ' other characters
        Assert.False(Ueberweisungs_Modul.IBANOK("DE8"))                      ' too short
    End Sub

    ' Service-Dienste in a dialog: Kontostand abrufen before and after a SEPA transfer of 95,50 to
    ' Max Muster shows the balance 95,50 lower with today's date and stores that date; Kontoauszug
    ' abrufen lists the transfer and stores it with its recipient; Depotauszug abrufen shows the
    ' heading for the account and no entries (the bank keeps no securities for it).
    <Fact>
    Public Sub Kontostand_Kontoauszug_und_Depotauszug_nach_einer_Ueberweisung()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.WindowState = FormWindowState.Maximized
        F.Show()
        Dim Auftrag As New FIMANUeberweisung With {.AUFTRAGGEBER_BANK = "Testbank", .AUFTRAGGEBER_KONTO = "4711", .EMPFAENGER_NAME = "Max Muster",
            .EMPFAENGER_IBAN = "DE89370400440532013000", .EMPFAENGER_BIC = "COBADEFFXXX", .BETRAG = 95.5, .WAEHRUNG = "EUR", .VERWENDUNGSZWECK1 = "Miete",
            .TERMIN_DATUM = Today, .BANKMETHODE = "HBCI:" & BankMandant.HBCI_Konto, .AUSFUEHREN_HBCI = True, .AUSFUEHREN_SEPA = True}
        Auftrag.NR = Auftrag.EinzelHinzufuegen(M.Server, M.Mandant)
        Dim Heute = Today.ToString("dd.MM.yyyy")
        Dim Kontostand = Function() As Decimal
                             F.cmdHKSAL.PerformClick()
                             Dim Saldo = Text.RegularExpressions.Regex.Match(F.TxtKontoauszug.Text, "Kontostand \(" & Heute & "\):\s+EUR ([0-9.,]+)([+-])")
                             Assert.True(Saldo.Success, F.TxtKontoauszug.Text)
                             Return CDec(Saldo.Groups(1).Value) * If(Saldo.Groups(2).Value = "-", -1, 1)
                         End Function
        Try
            HBCINet.BAC.NewDialogUI(HBCINet.BAC.Contact)
            HBCINet.BAC.Dialog.BeginDialog(BankingApplicationComponents.BACDialogTypes.bacDialogStandard, HBCINet.BAC.CustomerID, Nothing)
            F.btnService.PerformClick()
            F.GetType().GetMethod("UpdateGUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
            Dim Vorher = Kontostand()
            F.cboKontoAusfuehren.Text = BankMandant.HBCI_Konto
            F.Überweisungen_durchführen_HBCI_Einzel(Auftrag, Auftrag.AUFTRAGGEBER_KONTO)
            Assert.Equal(Vorher - 95.5D, Kontostand())
            Assert.Equal(Today, FIMANHbciAuszug.ReadListe(2, F.CbBankverbindung.Text, M.Server, M.Mandant).First().Datum)

            F.cmdHKKAZ.PerformClick()
            Assert.Matches("\n\d\d\.\d\d\.\d\d " & Heute & " SEPA-UEBERWEISUNG +95,50 EUR\r\n +Miete\r\n", F.txtOut.Text)
            Assert.Contains("neuer Kontostand (" & Heute & ") EUR " & HBCINet.BAC.FormatAmount(Vorher - 95.5D), F.txtOut.Text)
            Assert.Contains(FIMANBankingKontoauszug.ReadListe(M.Server, M.Mandant), Function(z) z.UeberweisungsName = "Max Muster" AndAlso z.Amount = -95.5 AndAlso z.VerwendungsZweck0 = "Miete")

            ' The view lists the account's stored depot statement; for an account with none it lists nothing.
            Assert.True(New FIMANHbciAuszug With {.Art = 3, .Konto = "1200", .Datum = Today, .Inhalt = "Depotauszug"}.Add(M.Server, M.Mandant))
            F.CboBankkonten.Text = BankMandant.HBCI_Konto
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Depotauszug)
            Assert.NotEmpty(F.CbDatumDepotauszug.Items)
            F.CboBankkonten.Text = "Sparkonto"
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Depotauszug)
            Assert.Empty(F.CbDatumDepotauszug.Items)
            Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Depotauszug)
            F.BtnDepotauszugAusfuehren.PerformClick()
            Assert.StartsWith("Depotauszug Nummer 1 Konto 10020030/4711" & vbNewLine & vbNewLine & "WKN/ISIN", F.txtDepotauszug.Text)
            Assert.EndsWith("Summe    Währung" & vbNewLine & vbNewLine, F.txtDepotauszug.Text)   ' nothing below the column titles
        Finally
            HBCINet.BAC.ReleaseDialog()
            ' The other tests of this class count the transfers, and one opens the screen anew.
            Auftrag.EinzelLoeschen(M.Server, M.Mandant)
            F.Close()
        End Try
    End Sub

    ' After a restart: the contact made in the run before (10020030/kunde1 with its account 4711, as
    ' the contact wizard saves it) is there again, and Anmelden opens its dialog without the contact
    ' being made anew.
    <Fact>
    Public Sub Anmelden_nach_einem_Neustart()
        ' The banking component as a new program start finds it: its contacts read anew, none selected.
        GetType(BankingApplicationComponents.BACBankingClass).TypeInitializer.Invoke(Nothing, Nothing)
        HBCINet.BAC.Contact = Nothing
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        Try
            Klick(F, "cmdBeginDialog_Click")
            Assert.True(HBCINet.BAC.Online)
            Assert.Equal("4711", F.CbKontonummer.Text)
        Finally
            HBCINet.BAC.ReleaseDialog()
            F.Close()                                   ' one test opens the screen anew
        End Try
    End Sub

    ' Service-Dienste: HBCI 2.2 ticked, then Anmelden (as the full version's button runs it): the
    ' dialog is begun with 2.2, and the box and BAC.HBCIVersion stay on it.
    <Fact>
    Public Sub HBCI_Version_bleibt_nach_dem_Anmelden()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        Try
            Klick(F, "HBCI_Version4_Click")
            Klick(F, "cmdBeginDialog_Click")
            Assert.True(HBCINet.BAC.Online)
            Assert.True(F.HBCI_Version4.Checked)
            Assert.Equal(220, HBCINet.BAC.HBCIVersion)
        Finally
            HBCINet.BAC.ReleaseDialog()
            HBCINet.BAC.HBCIVersion = 0
            F.Close()                                   ' one test opens the screen anew
        End Try
    End Sub

    ' Bankleitzahl suchen on the transfer form: the bank picked fills the recipient's bank code and
    ' BIC; the payer's BIC stays as it was.
    <Fact>
    Public Sub Bankleitzahl_suchen_fuellt_die_BIC_des_Empfaengers()
        ' One bank in the client's list, as the bank code import stores the Bundesbank's file.
        Dim Datei = M.Verzeichnis & "blz2012.csv"
        File.WriteAllLines(Datei, {"Bankleitzahl;Merkmal;Bezeichnung;PLZ;Ort;Kurzbezeichnung;PAN;BIC;Prüfzifferberechnungs-methode;Datensatz-nummer;Änderungs-kennzeichen;Bankleitzahl-löschung;Nachfolge-Bankleitzahl;Gültig bis",
                                   "20030040;1;Musterbank Hamburg;20095;Hamburg;Musterbank;;MUSTDEHHXXX;00;1;A;0;00000000;31.12.2099"})
        Assert.True(New FIMANBankleitzahlen().ImportierenAlle(Datei, M.Server.SQLDatenbankFormat, M.Server, Datei, M.Mandant, True) > 0)
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        F.cboAuftraggeber_BIC.Text = "TESTDEBBXXX"
        Meldung.MitDialog(Sub(Fo)
                              Dim B = TryCast(Fo, BankLeitZahlen)
                              If B Is Nothing Then Exit Sub
                              B.LvBankleitzahlen.Items(0).Selected = True
                              Klick(B, "RbUebernehmen_Click")
                          End Sub, Sub() Klick(F, "Command2_Click"))
        Assert.Equal({"20030040", "MUSTDEHHXXX", "TESTDEBBXXX"}, {F.txtEmpfaengerBLZ.Text, F.txtEmpfaengerBIC.Text, F.cboAuftraggeber_BIC.Text})
        ' The bank code typed digit by digit: the bank is found once the code is complete.
        F.txtEmpfaengerBLZ.Text = ""
        For Each Ziffer In "20030040"
            F.txtEmpfaengerBLZ.AppendText(Ziffer)
        Next
        Assert.Equal({"20030040", "Musterbank Hamburg"}, {F.txtEmpfaengerBLZ.Text, F.txtEmpfaengerKreditInstitut.Text})
        F.Close()                                       ' one test opens the screen anew
    End Sub

    ' Kontoauszug abrufen twice: the statement shown, and stored, is the bank's last one alone.
    <Fact>
    Public Sub Kontoauszug_zweimal_abrufen_zeigt_ihn_einmal()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.WindowState = FormWindowState.Maximized
        F.Show()
        Try
            HBCINet.BAC.NewDialogUI(HBCINet.BAC.Contact)
            HBCINet.BAC.Dialog.BeginDialog(BankingApplicationComponents.BACDialogTypes.bacDialogStandard, HBCINet.BAC.CustomerID, Nothing)
            F.btnService.PerformClick()
            F.GetType().GetMethod("UpdateGUI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
            F.cmdHKKAZ.PerformClick()
            F.cmdHKKAZ.PerformClick()
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(F.txtOut.Text, "neuer Kontostand").Count)
            ' Neue Kontoumsätze (HKKAN) fetched twice after it: the same.
            F.Neue_Kontoumsaetze_holen()
            F.Neue_Kontoumsaetze_holen()
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(F.txtOut.Text, "neuer Kontostand").Count)
        Finally
            HBCINet.BAC.ReleaseDialog()
            F.Close()                                   ' one test opens the screen anew
        End Try
    End Sub

    ' A SEPA batch transfer that the bank does not take (its dialog not begun) stays due: flagged
    ' for HBCI and not marked done.
    <Fact>
    Public Sub Sammelueberweisung_ohne_Antwort_bleibt_offen()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        Dim Auftrag As New FIMANUeberweisung With {.AUFTRAGGEBER_BANK = "Testbank", .AUFTRAGGEBER_KONTO = "4711", .EMPFAENGER_NAME = "Stadtwerke",
            .EMPFAENGER_IBAN = "DE89370400440532013000", .BETRAG = 95.5, .WAEHRUNG = "EUR", .VERWENDUNGSZWECK1 = "Strom", .TERMIN_DATUM = Today,
            .BANKMETHODE = "HBCI:" & BankMandant.HBCI_Konto, .AUSFUEHREN_HBCI = True, .AUSFUEHREN_SEPA = True}
        Auftrag.NR = Auftrag.EinzelHinzufuegen(M.Server, M.Mandant)
        Dim Gespeichert = Function() FIMANUeberweisung.EinzelListe(M.Server, M.Mandant, "NR").Single(Function(u) u.NR = Auftrag.NR)
        Try
            HBCINet.BAC.NewDialogUI(HBCINet.BAC.Contact)
            F.HBCI_Ueberweisung_SEPASammel(New List(Of FIMANUeberweisung) From {Gespeichert()})
            Assert.True(Gespeichert().AUSFUEHREN_HBCI)
            Assert.Equal(0, Gespeichert().UEBERWEISUNG_DURCHGEFUEHRT)
        Finally
            HBCINet.BAC.ReleaseDialog()
            ' The other tests of this class count the transfers, and one opens the screen anew.
            Auftrag.EinzelLoeschen(M.Server, M.Mandant)
            F.Close()
        End Try
    End Sub

    ' A BIC pasted with an umlaut among its letters is cleared when the field is left; an empty
    ' BIC field stays empty.
    <Fact>
    Public Sub Eingefuegte_BIC_mit_Umlaut_wird_geleert()
        Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        F.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        F.Show()
        F.txtEmpfaengerBIC.Text = "MÜSTDEHHXXX"
        Klick(F, "txtEmpfaengerBIC_LostFocus")
        Assert.Equal("", F.txtEmpfaengerBIC.Text)
        Klick(F, "txtEmpfaengerBIC_LostFocus")
        Assert.Equal("", F.txtEmpfaengerBIC.Text)
        F.Close()                                       ' one test opens the screen anew
    End Sub

    ' A transfer kept in DM (factor 1,95583): its amount comes back after the read transfer is saved again.
    <Fact>
    Public Sub Ueberweisung_in_DM_behaelt_Betrag_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim Auftrag As New FIMANUeberweisung With {.EMPFAENGER_NAME = "DM-Empfänger", .BETRAG = 100, .WAEHRUNG = "DM"}
            Auftrag.NR = Auftrag.EinzelHinzufuegen(M.Server, M.Mandant)
            Try
                Dim Gelesen As New FIMANUeberweisung
                Assert.True(Gelesen.EinzelLesen(Auftrag.NR, M.Server, M.Mandant) AndAlso Gelesen.EinzelAendern(M.Server, M.Mandant))
                Assert.True(Gelesen.EinzelLesen(Auftrag.NR, M.Server, M.Mandant))
                Assert.Equal(100.0, Gelesen.BETRAG, 6)
            Finally
                Auftrag.EinzelLoeschen(M.Server, M.Mandant)   ' the other tests of this class count the transfers
            End Try
        End Sub)
    End Sub

End Class
