Imports System.IO
Imports FIMAN

' Kontenplan: the account list with class choice and search, the short chart, the account check
' that booking relies on, the system accounts and the account info.
Public Class KontenplanTests
    Implements IClassFixture(Of BuchungsMandant)

    Private ReadOnly B As BuchungenTests
    Private Shared ReadOnly Property F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(Mandant As BuchungsMandant)
        B = New BuchungenTests(Mandant)
    End Sub

    <Fact>
    Public Sub Kontenplan_listet_Klasse_und_sucht()
        FIBU_Modul.Kontenplan_Komplex_aufrufen()
        Assert.DoesNotContain(F.Hauptmenue_MDIForm.MdiChildren, Function(x) TypeOf x Is Kontenplan_Komplex_Verwalten)
        Dim K = F.Kontenplan_Komplex_Verwalten
        K.MdiParent = F.Hauptmenue_MDIForm
        K.Show()
        K.CboKlasse.SelectedIndex = 1
        Assert.Equal(2, K.LvKontenplan.Items.Count)
        K.TxtSuchen.Text = "bank"
        Assert.Equal("1200", K.LvKontenplan.Items(0).Text)
        Assert.Single(K.LvKontenplan.Items)
        K.LvKontenplan.Items(0).Selected = True
        FIMAN_Professional.Kontenplan_Ribbon_Auswertung(Auswahl.KontoMarkiert)
        Assert.Equal(1, F.Kontoauszug_Auflisten.KontenZeile)
        ' its document tab, captioned, brings it back in front of the account sheet (the form has no Name)
        Dim T = F.Hauptmenue_MDIForm.TabControl1.TabPages.Cast(Of TabPage).Single(Function(x) x.Tag Is K)
        Assert.Equal("Kontenplan", T.Text)
        F.Hauptmenue_MDIForm.TabControl1.SelectedTab = T
        Assert.Same(K, F.Hauptmenue_MDIForm.ActiveMdiChild)
        ' Konto kopieren: the bank account again under the number typed, stored in the chart
        Meldung.MitDialog(Sub(Fo)
                              Fo.Controls.OfType(Of TextBox).First().Text = "1210"
                              Fo.DialogResult = DialogResult.OK
                          End Sub, Sub() FIMAN_Professional.Kontenplan_Ribbon_Auswertung(Auswahl.KontoKopieren))
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1210"))
        Assert.Equal({"Bank", "1"}, {FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, 1).Namen1, CStr(FIMANParameter.GInt_Konto_Suche_Klasse)})
        Dim Fe = B.NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    <Fact>
    Public Sub Kurzkontenplan_zeigt_die_Konten()
        Assert.Equal("", FIBU_Modul.KurzKontenPlan_Modal_aufrufen(False))
        F.Kontenplan_Kurz.Show()
        ' every row of the class is listed, read again from the database
        Assert.Equal(331, F.Kontenplan_Kurz.LvKontenplan.Items.Count)
        Assert.Equal("1200", FIMANKontenplan.KontoDB(1, 1).Nummer.Trim)
        Dim Fe = B.NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    <Fact>
    Public Sub Kontopruefen_findet_Konto_und_Lage()
        Assert.True(FIBU_Modul.Kontopruefen("2024", "8400"))
        Assert.Equal(0, FIMANParameter.GInt_Konto_Suche_Zeile)
        Assert.Equal(8, FIMANParameter.GInt_Konto_Suche_Klasse)
        Assert.False(FIBU_Modul.Kontopruefen("2024", "9999"))
        Assert.False(FIBU_Modul.KontoSperre("2024", "1000"))
    End Sub

    ' An account of the chart (loaded by Kontopruefen) saved again keeps the reserve fields stored with it.
    <Fact>
    Public Sub Konto_erneut_gespeichert_behaelt_die_Reservefelder()
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Dim Z = FIMANParameter.GInt_Konto_Suche_Zeile, K = FIMANParameter.GInt_Konto_Suche_Klasse
        FIMANKontenplan.KontoDB(Z, K).Reserve1 = "R1" : FIMANKontenplan.KontoDB(Z, K).Reserve2 = "R2"
        Assert.True(FIBU_Modul.KontenplanDatenbank_aendern("2024", Z, K, FIMANDatenbank.GSQLServer))
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Assert.True(FIBU_Modul.KontenplanDatenbank_aendern("2024", Z, K, FIMANDatenbank.GSQLServer))
        Dim Gespeichert As New FIMANKontenplan
        Assert.True(Gespeichert.Read(K, Z, "2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Assert.Equal({"R1", "R2"}, {Gespeichert.Reserve1, Gespeichert.Reserve2})
    End Sub

    <Fact>
    Public Sub Systemkonten_und_KontenInfo_oeffnen()
        KI.Chat_Eingabe("systemkonten")
        Assert.True(F.Systemkonten_festlegen.Visible)
        F.Konten_Info.KontenZeile = 1
        F.Konten_Info.KontenKlasse = 1
        F.Konten_Info.Show()
        Dim Fe = B.NeueFehler() : Assert.True(Fe = "", Fe)
    End Sub

    ' Neues Konto as a dialog: a bank account with its bank name, then on the window shown again an
    ' account with no bank typed: that one is stored without the bank's name.
    <Fact>
    Public Sub Neues_Konto_nach_einem_Bankkonto_ohne_Bankname()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIMANParameter.GBoo_Assistent_Konto_anlegen = True
        Dim Fertig = False
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Neues_Konto_Ass AndAlso Not Fertig Then
                                  Fertig = True
                                  Dim N = CType(Fo, Neues_Konto_Ass)
                                  N.txtKontoNummer.Text = "2800" : N.txtKurzzeichen.Text = "Giro" : N.Text3.Text = "Giro" : N.cboKontenklasse.SelectedIndex = 2
                                  N.txtBankname.Text = "Testbank" : N.txtBLZ.Text = "10020030"
                                  Programmfenster.Klick(N, "Command5_Click")
                              End If
                          End Sub, Sub() FIMAN_Professional.Neues_Konto_anlegen_aufrufen(True))
        Assert.True(F.Neues_Konto_Ass.Visible)
        BuchungsMandant.Konto(3, "3000", "Lebensmittel")
        Assert.True(FIBU_Modul.Kontopruefen("2024", "2800"))
        Assert.Equal("Testbank", FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Bank.Trim)
        Assert.True(FIBU_Modul.Kontopruefen("2024", "3000"))
        Assert.Equal("", FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Bank.Trim)
        Assert.Equal("", FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).BLZ.Trim)
    End Sub

    ' Neues Konto gives an account a line and column of the annual and of the advance VAT return
    ' (UST_JM.cfg, UST_VA.cfg beside the program); Konten-Info, opened first after a restart, reads
    ' the two tables itself, offers a column only where the line has one, and stores a change.
    <Fact>
    Public Sub Umsatzsteuer_Zeilen_und_Spalten_in_Neues_Konto_und_Konten_Info()
        ' the two tables where the program reads them, in the folder of the process (the runner's here)
        Dim Dateien = {"UST_JM.cfg", "UST_VA.cfg"}.Select(Function(x) FENROLOR.Konstante.BootPfad() & x).Where(Function(x) Not File.Exists(x)).ToList()
        For Each x In Dateien : File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Neues_Konto_Ass).Assembly.Location), Path.GetFileName(x)), x) : Next
        Try
            ' a restart: the tables are empty and not read
            Dim Neustart = Sub()
                               Array.Clear(T_UmsatzSteuer_Jahresmeldung, 0, T_UmsatzSteuer_Jahresmeldung.Length) : GBoo_UST_Jahresmeldung_Text_eingelesen = False
                               Array.Clear(T_UmsatzSteuer_Voranmeldung, 0, T_UmsatzSteuer_Voranmeldung.Length) : GBoo_UST_Voranmeldung_Text_eingelesen = False
                           End Sub
            Neustart()
            F.Neues_Konto_Ass.Close()
            Dim N = BuchungsMandant.Neues_Konto()
            N.txtKontoNummer.Text = "8300" : N.txtKurzzeichen.Text = "Erloese7" : N.Text3.Text = "Erloese 7" : N.cboKontenklasse.SelectedIndex = 8
            ' after the balance outline its Weiter leads to the page of the VAT lines
            N.List1.SelectedIndex = 1 : Programmfenster.Klick(N, "List1_Click")
            Programmfenster.Klick(N, "Command10_Click")
            Assert.True(N.Picture8.Visible)
            Assert.Equal("Umsätze zu anderen Steuersätzen", N.cboUmsatzsteuerkennung.Items(11).ToString.Trim)
            N.cboUmsatzsteuerkennung.SelectedIndex = 11 : N.Option_spalte1.Checked = True
            Assert.Equal("Steuerpflichtige Umsätze zum Steuersatz von 7 %", N.cboUmsatzsteuerVorauszahlungKennung.Items(7).ToString.Trim)
            N.cboUmsatzsteuerVorauszahlungKennung.SelectedIndex = 7 : N.Option_spalte_VZ0.Checked = True
            Programmfenster.Klick(N, "Command5_Click")
            N.Close()
            Assert.True(FIBU_Modul.Kontopruefen("2024", "8300"))
            Dim Zeile = FIMANParameter.GInt_Konto_Suche_Zeile, Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
            Dim Gespeichert As New FIMANKontenplan
            Assert.True(Gespeichert.Read(Klasse, Zeile, "2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
            Assert.Equal({11, 1, 7, 0}, {Gespeichert.UST_Jahresmeldung_Kennung, Gespeichert.UST_Jahresmeldung_Spalte, Gespeichert.UST_Voranmeldung_Kennung, Gespeichert.UST_Voranmeldung_Spalte})
            Neustart()
            F.Konten_Info.Close()
            Dim K = F.Konten_Info
            K.KontenZeile = Zeile : K.KontenKlasse = Klasse
            K.Show()
            Programmfenster.Klick(K, "BtnUmsatzsteuer_Click")
            Assert.Equal({"Umsätze zu anderen Steuersätzen", "154", "155"}, {K.Label8.Text.Trim, K.Label14.Text.Trim, K.Label20.Text.Trim})
            Assert.True(K.RadioButton1.Visible And K.RadioButton2.Checked)
            Assert.Equal({"Steuerpflichtige Umsätze zum Steuersatz von 7 %", "86", ""}, {K.Label9.Text.Trim, K.Label21.Text.Trim, K.Label22.Text.Trim})
            Assert.True(K.RadioButton3.Checked And Not K.RadioButton4.Visible)
            ' changed there to the input tax from invoices (66), a right column only
            K.Combo4.SelectedIndex = 25
            Assert.True(K.RadioButton4.Checked And Not K.RadioButton3.Visible)
            Programmfenster.Klick(K, "BtnSichern_Click")
            K.Close()
            Assert.True(Gespeichert.Read(Klasse, Zeile, "2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
            Assert.Equal({11, 1, 25, 1}, {Gespeichert.UST_Jahresmeldung_Kennung, Gespeichert.UST_Jahresmeldung_Spalte, Gespeichert.UST_Voranmeldung_Kennung, Gespeichert.UST_Voranmeldung_Spalte})
            Dim Fe = B.NeueFehler() : Assert.True(Fe = "", Fe)
        Finally
            For Each x In Dateien : File.Delete(x) : Next
            For Each Ko In F.Hauptmenue_MDIForm.MdiChildren.OfType(Of Kontenplan_Komplex_Verwalten).ToList() : Ko.Close() : Next
        End Try
    End Sub

    ' Bilanzgliederung: the outline's last row, picked, goes with Löschen.
    <Fact>
    Public Sub Bilanzgliederung_Loeschen_entfernt_die_letzte_Zeile()
        Dim Gruppe = FIMANKontenplan.GInt_Konten_Arten_Gruppe
        Dim Letzte = FIMANKontenplan.GInt_T_KoAnz(Gruppe)
        Dim Zeile = FIMANKontenplan.T_BilanzGliederung_Art(Letzte, Gruppe)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIBU_Modul.Bilanz_Gliederung_aufrufen(0)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim G = Application.OpenForms.OfType(Of FENROLOR.Bilanz_Gliederung_erstellen)().Single()
        Try
            G.LbGliederung.SelectedIndex = G.LbGliederung.Items.Count - 1
            Programmfenster.Klick(G, "ListBox1_Click")
            G.BtnLoeschen.PerformClick()
            Assert.Equal(Letzte, G.LbGliederung.Items.Count)
        Finally
            G.Close()
            FIMANKontenplan.GInt_T_KoAnz(Gruppe) = Letzte
            FIMANKontenplan.T_BilanzGliederung_Art(Letzte, Gruppe) = Zeile
        End Try
    End Sub

End Class
