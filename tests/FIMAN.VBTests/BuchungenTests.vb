Imports System.IO
Imports FIMAN
Imports System.Collections.Generic

' A test client with a small chart of accounts, entered through the program's own screen (Neues Konto,
' the assistant Neues_Konto_Ass as the Haushaltsbuch opens it).
Public Class BuchungsMandant
    Inherits TestMandant

    Public Sub New()
        Konto(1, "1000", "Kasse")
        Konto(1, "1200", "Bank")
        Konto(4, "4210", "Miete")
        Konto(8, "8400", "Erloese")
        FIMANParameter.GBoo_Info_Zeile_Log = True
    End Sub

    ' Neues Konto, the assistant, as the Haushaltsbuch opens it.
    Friend Shared Function Neues_Konto() As Neues_Konto_Ass
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIMANParameter.GBoo_Assistent_Konto_anlegen = True
        FIMAN_Professional.Neues_Konto_anlegen_aufrufen(False)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Return FIMAN.My.MyProject.Forms.Neues_Konto_Ass
    End Function

    Friend Shared Sub Konto(Klasse As Integer, Nummer As String, Name As String, Optional Gliederung As Integer = -1)
        Dim N = Neues_Konto()
        N.txtKontoNummer.Text = Nummer : N.txtKurzzeichen.Text = Name : N.Text3.Text = Name : N.cboKontenklasse.SelectedIndex = Klasse
        ' the account's place in the balance outline, where one is given
        If Gliederung >= 0 Then N.List1.SelectedIndex = Gliederung : Programmfenster.Klick(N, "List1_Click")
        ' its button "Konto anlegen"
        GetType(Neues_Konto_Ass).GetMethod("Command5_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(N, {N.Command5, EventArgs.Empty})
    End Sub

    ' Errors the program reported (its error log in the client folder).
    Public Function Fehlerlog() As String
        Dim s = ""
        For Each x In Directory.GetFiles(Verzeichnis, "*.*", SearchOption.AllDirectories)
            If x.EndsWith(".log") Or x.EndsWith(".txt") Or x.Contains("ehler") Then s &= x & ": " & File.ReadAllText(x)
        Next
        Return s
    End Function
End Class

' Buchungen: the booking screens as their menu items open them, a booking entered on the form and
' added through the Start-Tab, parking a booking, and the open standing bookings shown at load.
Public Class BuchungenTests
    Implements IClassFixture(Of BuchungsMandant), IDisposable

    Private ReadOnly M As BuchungsMandant
    Private ReadOnly Log As Integer
    Friend Shared ReadOnly Property F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(Mandant As BuchungsMandant)
        M = Mandant
        Log = M.Fehlerlog().Length
        ' the program reads and writes dates in German
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        If Not F.Hauptmenue_MDIForm.Visible Then F.Hauptmenue_MDIForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
    End Sub

    Friend Function NeueFehler() As String
        Return M.Fehlerlog().Substring(Log)
    End Function

    Private Shared Function Journal() As List(Of FENROLOR.FENROLORJournal)
        Return FENROLOR.FENROLORJournal.ReadListeSuchbegriff("joDatum,joBeleg", "2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, "ASC", 0)
    End Function

    Private Shared Sub Eingeben(Beleg As String, Betrag As String, Soll As String, Haben As String)
        Dim B = F.Buchen_Eingabe
        B.txtBeleg.Text = Beleg : B.txtBetrag.Text = Betrag : B.CboKontoSollErstellung.Text = Soll : B.CboKontoHabenErstellung.Text = Haben
    End Sub

    ' The new client's year as Jahr_Anlegen2 made it: balance outline file, the whole chart (empty rows
    ' included) read back as the program loads it, the year's settings readable, the system accounts
    ' screen filled from it, and the accounts from Neues Konto at the first free row of their class.
    <Fact>
    Public Sub Neues_Jahr_hat_Kontenplan_und_Konten_aus_Neues_Konto()
        Assert.True(File.Exists(M.Verzeichnis & "Test/2024/KONTEN.ART"))
        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, "2024", "", FIMANDatenbank.GSQLServer)
        Assert.DoesNotContain(Nothing, FIMANKontenplan.KontoDB.Cast(Of FIMANKontenplan))
        Assert.Equal("0", FIMANBuchungsjahr.ReadListe("2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("AbSchluss"))
        Assert.Equal("1200", FIMANKontenplan.KontoDB(1, 1).Nummer.Trim)
        Assert.Equal(1, FIMANKontenplan.KontoDB(1, 1).Konto_belegt)
        F.Systemkonten_festlegen.Show()
        Assert.Equal("9000", F.Systemkonten_festlegen.Text4.Text.Trim)
        F.Systemkonten_festlegen.Close()
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Neues Konto as a dialog: closed, it is shown once more (Vordergrund) and its Load runs again;
    ' it offers the ten classes once, so a class chosen there exists.
    <Fact>
    Public Sub Neues_Konto_nach_dem_Dialog_bietet_die_Klassen_einmal()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIMANParameter.GBoo_Assistent_Konto_anlegen = True
        Meldung.MitDialog(Sub(Fo) If TypeOf Fo Is Neues_Konto_Ass Then Fo.Close(), Sub() FIMAN_Professional.Neues_Konto_anlegen_aufrufen(True))
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Assert.Equal(10, F.Neues_Konto_Ass.cboKontenklasse.Items.Count)
        F.Neues_Konto_Ass.Close()
    End Sub

    ' Neues Konto with a number that is already in the chart: the window stays open with its warning and the input.
    <Fact>
    Public Sub Neues_Konto_mit_vorhandener_Nummer_bleibt_offen()
        BuchungsMandant.Konto(1, "1200", "Bank2")
        Dim N = F.Neues_Konto_Ass
        Dim Offen = {N.Visible, N.Bezeichnung5.Visible}
        Dim Nummer = N.txtKontoNummer.Text
        N.Close()
        Assert.Equal({True, True}, Offen)
        Assert.Equal("1200", Nummer)
    End Sub

    <Fact>
    Public Sub Buchen_ohne_Lizenz_oeffnet_nichts_Profi_bucht_ins_Journal()
        FIBU_Modul.Buchen_aufrufen()
        Assert.DoesNotContain(F.Hauptmenue_MDIForm.MdiChildren, Function(x) TypeOf x Is Buchen_Eingabe)
        FIBU_Modul.Aufrufen_Buchen_Profi()
        ' the four accounts from Neues Konto and the four system accounts
        Assert.Equal(8, F.Buchen_Eingabe.CboKontoSollErstellung.Items.Count)
        Dim Vorher = Journal().Count
        Eingeben("7", "50", "4210", "1000")
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim J = Journal()
        Assert.Equal(Vorher + 1, J.Count)
        Dim Z = J.Find(Function(x) x.Beleg.Trim = "7")
        Assert.Equal("4210", Z.SollKontoEinzelbuchung_Erstellung.Trim)
        Assert.Equal("1000", Z.HabenKontoEinzelbuchung_Erstellung.Trim)
        Assert.Equal(50.0, Z.BetragEinzelbuchung)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    <Fact>
    Public Sub Ohne_Beleg_oder_mit_Betrag_0_wird_nicht_gebucht()
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Dim Vorher = Journal().Count
        Eingeben("", "50", "4210", "1000")
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Eingeben("8", "0", "4210", "1000")
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Assert.Equal(Vorher, Journal().Count)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    <Fact>
    Public Sub Zwischenspeichern_parkt_die_Buchung()
        FIMANParameter.GBoo_Buchen_BelegText_lassen = False
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Dim Vorher = FENROLOR.FENROLORJournal.ReadListeTemporary(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Count
        Eingeben("9", "12,5", "1200", "8400")
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Zwischenspeichern)
        Assert.Equal(Vorher + 1, FENROLOR.FENROLORJournal.ReadListeTemporary(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Count)
        Assert.Equal("", F.Buchen_Eingabe.txtBeleg.Text)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Debit and credit totals of an account in 2024.
    Private Shared Function Summen(Nummer As String) As Double()
        Assert.True(FIBU_Modul.Kontopruefen("2024", Nummer))
        Dim K = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse)
        Return {K.Summe_Soll, K.Summe_Haben}
    End Function

    ' Sets or clears the tax flag of account 8400.
    Private Shared Sub Steuerkennung(Wert As Boolean)
        Assert.True(FIBU_Modul.Kontopruefen("2024", "8400"))
        FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Steuerkennung = Wert
        FIBU_Modul.KontenplanDatenbank_aendern("2024", FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse, FIMANDatenbank.GSQLServer)
    End Sub

    ' With the tax flag on account 8400 and tax key 1 booking 19 % to account 1200, Buchen books 119 from 1000
    ' to 8400 with key 1: cash takes 119 in debit, and 1200 the 19 tax in credit. Key and flag are reset after.
    Private Sub Bucht_119_mit_Umsatzsteuer_auf_1200(Buchen As Action)
        Dim Schluessel = FIMANSteuer.GT_STEUERN(1)
        Steuerkennung(True)
        FIMANSteuer.GT_STEUERN(1).KONTO = "1200" : FIMANSteuer.GT_STEUERN(1).SATZ = 19
        Try
            Dim Kasse = Summen("1000"), Bank = Summen("1200")
            Buchen()
            Assert.Equal(Kasse(0) + 119, Summen("1000")(0))
            Assert.Equal(Bank(1) + 19, Summen("1200")(1))
        Finally
            FIMANSteuer.GT_STEUERN(1) = Schluessel
            Steuerkennung(False)
        End Try
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' A booking with a tax key whose credit account carries the tax flag: the sales tax is booked
    ' from that account to the key's account (here 1200), and the totals of those two accounts take
    ' it, not those of the booking's own accounts.
    <Fact>
    Public Sub Umsatzsteuer_geht_auf_die_Steuerkonten()
        Bucht_119_mit_Umsatzsteuer_auf_1200(Sub()
                                                FIBU_Modul.Aufrufen_Buchen_Profi()
                                                Dim B = F.Buchen_Eingabe
                                                B.List5.Visible = True          ' as the Profi setting shows the tax keys
                                                Eingeben("11", "119", "1000", "8400")
                                                B.List5.SelectedIndex = 1
                                                FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
                                            End Sub)
    End Sub

    ' KALKMAN-OP-Übergabe: a line of FIMAN_RU.DAT with tax key 1 whose credit account carries the tax
    ' flag books the sales tax from that account to the key's account (here 1200), as a booking does.
    <Fact>
    Public Sub KALKMAN_Uebergabe_bucht_die_Umsatzsteuer_auf_die_Steuerkonten()
        FIMANParameter.Parameter_Währung_Laden("", M.Server)        ' as a client's load does
        ' Beleg, date dd.MM, debit, credit, amount, tax key, tax account, three texts, record type
        File.WriteAllText(FIMANMandant.GMandant.Datenpfad & "FIMAN_RU.DAT", "KALK1    15.031000 8400 " & "119".PadLeft(15) & "1" & Space(15) & "Rechnung".PadRight(120) & "0" & vbCrLf)
        Bucht_119_mit_Umsatzsteuer_auf_1200(Sub()
                                                Using Meldung.Antworten(DialogResult.Yes)
                                                    FIBU_Modul.Check_KALKMAN_Buchungen()
                                                End Using
                                            End Sub)
    End Sub

    ' Buchung ändern on one row of a split booking (1000 an 8400 and 1200): a text change keeps the
    ' split's amounts.
    <Fact>
    Public Sub Splittbuchung_Text_aendern_behaelt_die_Betraege()
        Assert.Equal(2, FIBU_Modul.Splittbuchung_buchen("13", "15.03.2024", {"1000"}, {100.0}, {"8400", "1200"}, {60.0, 40.0}, "Split", "", "", "EUR",
                                                        Buchungsquelle_ART.Doppelbuchung, New ListView))
        Dim Zeile = Journal().First(Function(x) x.Beleg.Trim = "13")
        ' The change saves the year's data: the year open, as it is stored.
        Dim Abschluss = FIBU_Global.GInt_AbSchluss
        FIBU_Global.GInt_AbSchluss = 0
        Try
            Dim A As New Aendern_Buchung With {.ID = Zeile.ID}
            A.Show()
            A.TxtText1.Text = "Split geändert"
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() A.BtnAendern.PerformClick())
            If Not A.IsDisposed Then A.Close()
        Finally
            FIBU_Global.GInt_AbSchluss = Abschluss
        End Try
        Dim Neu = Journal().Single(Function(x) x.ID = Zeile.ID)
        Assert.Equal("Split geändert", Neu.Text1.Trim)
        Assert.Equal({100.0, 60.0, 40.0}, {Neu.BetragSoll1Doppelbuchung, Neu.BetragHaben1Doppelbuchung, Neu.BetragHaben2Doppelbuchung})
    End Sub

    ' An account statement row kept in DM (factor 1,95583), as Buchung ändern reads and saves it again:
    ' the row's ID and the amounts entered come back each time.
    <Fact>
    Public Sub Kontoauszug_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim K As New FIMANKontoauszug With {.Buchungsjahr = "2024", .Kontonummer = "1000", .Waehrung = "DM", .Datum = New Date(2024, 3, 15), .BetragSEinzelbuchung = 100, .BetragSoll2Doppelbuchung = 40}
            Dim ID = K.Add(M.Server, M.Mandant)
            Try
                For Each Schritt In {1, 2}
                    K = New FIMANKontoauszug
                    Assert.True(K.Read(ID, M.Server, M.Mandant))
                    Assert.Equal(ID, K.ID)
                    Assert.Equal({100.0, 40.0}, {Math.Round(K.BetragSEinzelbuchung, 6), Math.Round(K.BetragSoll2Doppelbuchung, 6)})
                    Assert.True(K.Change(ID, M.Server, M.Mandant))
                Next
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From FiBuKONTOAUSZUG WHERE koID = " & ID, M.Server, M.Mandant)
            End Try
        End Sub)
    End Sub

    ' Steuerrelevanz, with the program's folder as the working folder (as the program starts there):
    ' the list offers the kinds of income of Steuer/Steuerarten.csv, and a booking marked steuerrelevant
    ' keeps the one chosen.
    <Fact>
    Public Sub Steuerrelevante_Buchung_behaelt_die_Kategorie()
        Dim Ordner = Environment.CurrentDirectory
        Environment.CurrentDirectory = Path.GetDirectoryName(GetType(Buchen_Eingabe).Assembly.Location)
        Try
            F.Buchen_Eingabe.Dispose()
            FIBU_Modul.Aufrufen_Buchen_Profi()
        Finally
            Environment.CurrentDirectory = Ordner
        End Try
        Dim B = F.Buchen_Eingabe
        Assert.Equal(8, B.CboSteuerrelevanzKategorie.Items.Count)
        Assert.Contains("Einkünfte Kapitalvermögen", B.CboSteuerrelevanzKategorie.Items.Cast(Of String))
        Eingeben("10", "20", "1200", "8400")
        B.ChkSteuerrelevanz.Checked = True
        B.CboSteuerrelevanzKategorie.SelectedItem = "Sonstige Einnahmen"
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim Z = Journal().Find(Function(x) x.Beleg.Trim = "10")
        Assert.True(Z.Steuerrelevanz)
        Assert.Equal("Sonstige Einnahmen", Z.SteuerrelevanzKategorie)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    <Fact>
    Public Sub Assistent_und_Vorbuchungen_oeffnen()
        KI.Chat_Eingabe("buchenassistent")
        Assert.True(F.Buchen_EingabePrivat.Visible)
        FIBU_Modul.Aufrufen_Vorbuchungen_Verwalten()
        Assert.True(F.Vorbuchungen_Verwalten.Visible)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' The opening balance booked on the EBK screen (its account numbers padded to 15 places) stays in
    ' the account's sums when the EBK is closed and the sums are recomputed from the statements.
    <Fact>
    Public Sub EBK_Abschluss_behaelt_den_Anfangsbestand()
        HelperModul.Monate_festlegen()
        Dim E = F.Eröffnungsbilanz_Buchen
        E.Show()
        E.txtDatum.Text = "01.01" : E.txtBetrag.Text = "1000" : E.cboKontoSoll.Text = "1200" : E.cboKontoHaben.Text = "0800"
        Dim Uhr = Meldung.Antworten(DialogResult.Yes)
        FIBU_Modul.EBK_Ribbon_Auswertung(Auswahl.EBK_nur_Einzelbuchung_durchfühnrem)
        Dim Vorher = FIBU_Modul.KontenplanDatenbank_laden("2024", 1, 1, FIMANDatenbank.GSQLServer, False).Summe_Soll
        FIBU_Modul.EBK_Ribbon_Auswertung(Auswahl.EBK_abschliessen)
        Uhr.Stop()
        Assert.True(Vorher >= 1000)
        Assert.Equal(Vorher, FIBU_Modul.KontenplanDatenbank_laden("2024", 1, 1, FIMANDatenbank.GSQLServer, False).Summe_Soll)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' The system accounts entered when the year was made are in use: a booking on Eigenkapital is
    ' summed in the chart and stands on the Zwischenbilanz's Passiva, while EBK, GuV and SBK, the
    ' closing accounts, stand on neither side.
    <Fact>
    Public Sub Eigenkapital_steht_in_der_Zwischenbilanz_auf_Passiva()
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Eingeben("60", "2500", "1200", "0800")
        FIMAN_Professional.Buchen_Ribbon_Auswertung(Auswahl.Hinzufuegen)
        Dim EK = FIBU_Modul.KontenplanDatenbank_laden("2024", 0, 0, FIMANDatenbank.GSQLServer, False)
        Assert.True(EK.Summe_Haben - EK.Summe_Soll >= 2500, EK.Summe_Haben.ToString)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        KI.Chat_Eingabe("zwischenbilanz")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim Z = F.Zwischen_Bilanz_einfach
        Dim Passiva = Z.LvPassiv.Items.Cast(Of ListViewItem).Single(Function(I) I.Text.Trim = "0800")
        Assert.Equal(Format(EK.Summe_Haben - EK.Summe_Soll, "0.00") & " EUR", Passiva.SubItems(2).Text)
        Dim Zeilen = Z.LvAktiv.Items.Cast(Of ListViewItem).Concat(Z.LvPassiv.Items.Cast(Of ListViewItem)).Select(Function(I) I.Text.Trim)
        Assert.Empty(Zeilen.Intersect({"9000", "9100", "9800"}))
        Z.Close()
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Bilanzverhältnisse ("bilanzverhaeltnisse") → Modul beenden closes that window only: the booking
    ' year stays loaded and its opening balance is not saved again (AbSchluss stays 0).
    <Fact>
    Public Sub Bilanzverhaeltnisse_beenden_laesst_das_Jahr_geladen()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        KI.Chat_Eingabe("bilanzverhaeltnisse")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim G = F.Grafik_Bilanzverhältnisse
        Assert.True(G.Visible)
        F.Hauptmenue_MDIForm.BtnExit.PerformClick()
        Assert.True(G.IsDisposed)
        Assert.Equal("2024", FIMANParameter.GStr_BuchungsJahr)
        Assert.Equal("0", FIMANBuchungsjahr.ReadListe("2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("AbSchluss"))
    End Sub

    ' Beginner form: the planned bookings are listed, and choosing one books it, also a second time
    ' after a booking (Weiter is enabled again by the choice); a split template's fifth debit and
    ' credit rows go to the fifth row of each side, not over the fourth.
    <Fact>
    Public Sub Einsteiger_bucht_Vorbuchung_zweimal()
        Dim V As New FIMANVorbuchen With {.Bezeichnung = "Miete", .Datum = Now, .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200", .Konto_Soll_Ausgleich = "",
            .Konto_Haben_Ausgleich = "", .Betrag = 1234.5, .Text1 = "Miete", .Text2 = "", .Text3 = "", .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Assert.True(V.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Dim S As New FIMANDoppelVorbuchen With {.Bezeichnung = "Fuenf", .Text1 = "Fuenf", .Waehrung = "EUR", .Konto_Soll4 = "4210", .Konto_Soll5 = "4211",
            .Konto_Haben4 = "1200", .Konto_Haben5 = "1000", .Betrag_Soll4 = 40, .Betrag_Soll5 = 50, .Betrag_Haben4 = 40, .Betrag_Haben5 = 50}
        Assert.True(S.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        KI.Chat_Eingabe("buchenassistent")
        Dim P = F.Buchen_EingabePrivat
        Dim Vorher = Journal().Count
        For I = 1 To 2
            P.List1.SelectedIndex = P.List1.FindStringExact("Miete")
            Klick(P, "List1_Click")
            Assert.True(P.BtnWeiterAuswahl.Enabled)
            P.BtnWeiterAuswahl.PerformClick()
            P.Command12.PerformClick()
        Next
        Dim J = Journal()
        Assert.Equal(Vorher + 2, J.Count)
        Assert.Equal(1234.5, J.Last.BetragEinzelbuchung)
        P.List2.SelectedIndex = P.List2.FindStringExact("Fuenf")
        Klick(P, "List2_Click")
        Assert.Equal({"40,00", "4211", "50,00", "40,00", "1000", "50,00"}, {P.Betrag_S3.Text, P.Combo_S4.Text, P.Betrag_S4.Text, P.Betrag_H3.Text, P.Combo_H4.Text, P.Betrag_H4.Text})
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Vorbuchungen: a click on a planned booking shows it and offers Ändern, which stores the change.
    <Fact>
    Public Sub Vorbuchung_anklicken_und_aendern()
        Dim V As New FIMANVorbuchen With {.Bezeichnung = "Strom", .Datum = Now, .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200", .Konto_Soll_Ausgleich = "",
            .Konto_Haben_Ausgleich = "", .Betrag = 80, .Text1 = "Strom", .Text2 = "", .Text3 = "", .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Assert.True(V.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        FIBU_Modul.Aufrufen_Vorbuchungen_Verwalten()
        Dim W = F.Vorbuchungen_Verwalten
        W.LvVorbuchen.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "Strom").Selected = True
        Klick(W, "LvVorbuchen_Click")
        Assert.Equal("4210", W.CboKontoSollErstellung.Text)
        Assert.True(F.Hauptmenue_MDIForm.rbAendern.Visible)
        W.txtBetrag.Text = "85"
        FIMAN_Professional.Vorbuchungen_Ribbon_Auswertung(Auswahl.VorbuchungAendern)
        Assert.Equal(85.0, FIMANVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(x) x.Bezeichnung.Trim = "Strom").Betrag)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' The expert form's date field shows its date (day and month).
    <Fact>
    Public Sub Buchen_Profi_zeigt_das_Datum()
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Dim D = F.Buchen_Eingabe.dtpEinzelbuchungen
        Assert.Equal(Format(D.Value, "dd.MM"), D.Text)
    End Sub

    ' Standing transfers: at load the BLZ fields show (not SEPA); a SEPA transfer (IBAN and BIC, no
    ' BLZ) is added, chosen in the list and changed, its amount kept.
    <Fact>
    Public Sub Dauerueberweisung_SEPA_aendern()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        KI.Chat_Eingabe("dauerbuchen")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim D = F.Dauer_Buchungen
        D.GetType().GetMethod("DauerUeberweisungen_pflegen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D, Nothing)
        Assert.True(D.panBLZ.Visible And Not D.panBIC.Visible)
        D.chkAusfuehrenAuslandsueberweisungDB.Checked = True
        D.txtEmpfaengerName.Text = "Vermieter" : D.txtEmpfaengerIBANDB.Text = "DE02120300000000202051" : D.txtEmpfaengerBICDB.Text = "BYLADEM1001" : D.txtBetrag.Text = "500"
        D.DauerUeberweisungen_hinzufuegen()
        D.LbUeberweisungen.SelectedIndex = D.LbUeberweisungen.FindString("Vermieter")
        Klick(D, "List5_Click")
        D.txtEmpfaengerName.Text = "Hausverwaltung"
        Klick(D, "BtnAendern_Click")
        Dim U = FIMANUeberweisung.DauerListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, FENROLOR.Konstanten.UeberweisungSortierung_Standard()).Single()
        Assert.Equal("Hausverwaltung", U.EMPFAENGER_NAME.Trim)
        Assert.Equal(500.0, U.BETRAG)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Due standing bookings are listed; one posted with amount 0 is not posted, so its due date stays;
    ' posted with 500, the weekly due date moves from 27 January to 3 February.
    <Fact>
    Public Sub Faellige_Dauerbuchung_zeigt_offene_Buchungen()
        Dim D As New FIMANDauerbuchung With {.NAME = "Miete", .DATUM = New Date(2024, 1, 1), .BELEG = "D1", .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200",
            .Konto_Soll_Ausgleich = "", .Konto_Haben_Ausgleich = "", .BETRAG = 500, .TEXT1 = "", .TEXT2 = "", .TEXT3 = "", .TERMIN = New Date(2024, 1, 27), .FRIST = 1,
            .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Assert.True(D.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        KI.Chat_Eingabe("dauerauftraege")
        Assert.True(F.Dauer_Buchungen.Visible)
        Assert.True(F.Dauer_Buchungen.Modul_offeneBuchen.Visible)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
        Dim DB = F.Dauer_Buchungen
        DB.fällige_Dauerbuchungen_auflisten()
        DB.LvDauerbuchungen.Items.Cast(Of ListViewItem).Single(Function(X) X.Text.Trim = "Miete").Selected = True
        Klick(DB, "LvDauerbuchungen_Click")
        DB.TxtBeleg.Text = "D1" : DB.TxtOffeneBuchung_Betrag.Text = "0"
        Using Meldung.Antworten(DialogResult.OK)
            Klick(DB, "RbBuchenFaelligkeiten_Click")
        End Using
        Assert.Equal(New Date(2024, 1, 27), FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.NAME.Trim = "Miete").TERMIN)
        DB.LvDauerbuchungen.Items.Cast(Of ListViewItem).Single(Function(X) X.Text.Trim = "Miete").Selected = True
        DB.TxtBeleg.Text = "D1" : DB.TxtOffeneBuchung_Betrag.Text = "500" : DB.DTPicker2.Value = New Date(2024, 1, 27)
        Klick(DB, "RbBuchenFaelligkeiten_Click")
        Assert.Equal(New Date(2024, 2, 3), FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.NAME.Trim = "Miete").TERMIN)
    End Sub

    ' A monthly standing booking due on 31 January, once posted, is due on the last day of February.
    <Fact>
    Public Sub Faellige_Dauerbuchung_vom_31_Januar_ist_Ende_Februar_wieder_faellig()
        Dim D As New FIMANDauerbuchung With {.NAME = "Rate", .DATUM = New Date(2024, 1, 1), .BELEG = "D2", .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200",
            .Konto_Soll_Ausgleich = "", .Konto_Haben_Ausgleich = "", .BETRAG = 100, .TEXT1 = "", .TEXT2 = "", .TEXT3 = "", .TERMIN = New Date(2024, 1, 31), .FRIST = 3,
            .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Assert.True(D.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        KI.Chat_Eingabe("dauerauftraege")
        Dim DB = F.Dauer_Buchungen
        DB.fällige_Dauerbuchungen_auflisten()
        DB.LvDauerbuchungen.Items.Cast(Of ListViewItem).Single(Function(X) X.Text.Trim = "Rate").Selected = True
        Klick(DB, "LvDauerbuchungen_Click")
        DB.TxtBeleg.Text = "D2" : DB.TxtOffeneBuchung_Betrag.Text = "100" : DB.DTPicker2.Value = New Date(2024, 1, 31)
        Klick(DB, "RbBuchenFaelligkeiten_Click")
        Assert.Equal(New Date(2024, 2, 29), FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.NAME.Trim = "Rate").TERMIN)
    End Sub

    ' A standing booking added on its form (monatlich) keeps the clearing accounts typed in its
    ' Ausgleich boxes and the object chosen in its object box.
    <Fact>
    Public Sub Dauerbuchung_hinzufuegen_speichert_die_Ausgleichskonten()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        KI.Chat_Eingabe("dauerbuchen")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim D = F.Dauer_Buchungen
        Klick(D, "BtnDauerbuchungen_Click")
        D.txtDauerbuchungBetreff.Text = "Strom" : D.txtDauerbuchungBetrag.Text = "80"
        D.CboDauerbuchungSollErstellung.Text = "4210" : D.CboDauerbuchungHabenErstellung.Text = "1200"
        D.CboDauerbuchungSollAusgleich.Text = "1200" : D.CboDauerbuchungHabenAusgleich.Text = "1000"
        D.rbDauerbuchungMonatlich.PerformClick()
        D.CbObjektDB.SelectedIndex = D.CbObjektDB.Items.Add(New ObteNix.ListBoxItem("Haus", 7))
        Klick(D, "BtnHinzufuegen_Click")
        Dim B = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.NAME.Trim = "Strom")
        Assert.Equal("1200", B.Konto_Soll_Ausgleich.Trim)
        Assert.Equal("1000", B.Konto_Haben_Ausgleich.Trim)
        Assert.Equal(3, B.FRIST)
        Assert.Equal(7, B.Objekt)
        Dim Fe = NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' A standing booking changed with a typo in its amount keeps the amount it had.
    <Fact>
    Public Sub Dauerbuchung_aendern_mit_Tippfehler_behaelt_den_Betrag()
        Dim N As New FIMANDauerbuchung With {.NAME = "Wasser", .DATUM = New Date(2024, 1, 1), .BELEG = "", .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200",
            .Konto_Soll_Ausgleich = "", .Konto_Haben_Ausgleich = "", .BETRAG = 40, .TEXT1 = "", .TEXT2 = "", .TEXT3 = "", .TERMIN = New Date(2024, 12, 1), .FRIST = 1,
            .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Assert.True(N.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        KI.Chat_Eingabe("dauerbuchen")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim D = F.Dauer_Buchungen
        Klick(D, "BtnDauerbuchungen_Click")
        D.LbDauerbuchungen.SelectedIndex = D.LbDauerbuchungen.FindString("Wasser")
        Klick(D, "List1_Click")
        D.txtDauerbuchungBetrag.Text = "4o"
        Klick(D, "BtnAendern_Click")
        Assert.Equal(40.0, FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.NAME.Trim = "Wasser").BETRAG)
    End Sub

End Class
