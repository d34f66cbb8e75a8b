Imports FIMAN

' Extras, Stammdaten and Termine: each menu opener shows its screen inside the main window.
Public Class ExtrasTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Public Sub New(M As TestMandant)
        Lizenz_Modul.Lizenz_Laden()
        Zugriffe_Modul.User_Grundanlage()
        FIMANParameter.GBoo_Info_Zeile_Log = True
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    Private Shared Function Offen(Name As String) As Boolean
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = Name AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub Menue_oeffnet_Rentensimulation_Script_Rechner_Wiki_Stammdaten_Termine()
        FIBU_Modul.Rentensimulation_aufrufen(Nothing)
        Assert.True(Offen("RentenSimulation"))
        ScriptEditorModul.ScriptEditor_aufrufen()
        Assert.True(Offen("ScriptEditor"))
        ModulAufrufe.TaschenRechner_aufrufen()
        Assert.True(Offen("TaschenRechner"))
        FIBU_Modul.Wiki_aufrufen(Nothing)
        Assert.True(Offen("Wiki"))
        Stammdat_Modul.StammDaten_aufrufen()
        Assert.True(Offen("Stammdaten_Verwaltung"))
        Termine_Modul.Termine_aufrufen()
        Assert.True(Offen("TerminVerwaltung"))
    End Sub

    ' Rt Extras → Internet: the browser's ribbon (Modul beenden) closes the browser.
    <Fact>
    Public Sub Internet_schliesst_mit_Modul_beenden()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Programmfenster.Klick(H, "rbInternet_Click")
        Assert.True(Offen("InternetBrowser"))
        ' Its "Favoriten" label opens the favourites dialog.
        Dim Favoriten = False
        Meldung.MitDialog(Sub(Fo)
                              Favoriten = Favoriten OrElse TypeOf Fo Is InternetFavoriten_Form
                              Fo.Close()
                          End Sub, Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(FIMAN.My.MyProject.Forms.InternetBrowser.GradientNavigationButton2, {EventArgs.Empty}))
        Assert.True(Favoriten)
        H.editModul_Name_Ribbon_Click(Auswahl.E0EXIT)
        Assert.False(Offen("InternetBrowser"))
    End Sub

    ' Tipps und News: a page visited is offered in the back arrow's menu of recent pages.
    <Fact>
    Public Sub Tipps_letzte_Seite_im_Menue_des_Zurueck_Pfeils()
        Dim T = FIMAN.My.MyProject.Forms.BWL_Tipps_News_Fom
        T.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        T.Show()
        T.GetType().GetMethod("brwWebBrowser_Navigated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(T, {T.brwWebBrowser, New WebBrowserNavigatedEventArgs(New Uri("http://127.0.0.1/tipp.htm"))})
        Dim Menue = T.LblPfeilZurueck.ContextMenuStrip
        Dim Seite = If(Menue Is Nothing, Nothing, Menue.Items(0).Tag)
        T.Close()
        Assert.Equal("http://127.0.0.1/tipp.htm", Seite)
    End Sub

    ' Wirtschaftsdatenbank: an instalment added, changed and deleted through the module's ribbon evaluation.
    <Fact>
    Public Sub Ratenzahlung_hinzufuegen_aendern_loeschen()
        FIBU_Modul.WirtschaftsDatenbank_aufrufen(Nothing)
        Dim W = FIMAN.My.MyProject.Forms.WirtschaftsDatenbank_Anzeige.UcRatenzahlungen
        Dim Raten = Function() FIMANRatenzahlung.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        W.txtRatenzahlungObjekt.Text = "Auto" : W.txtRatenzahlungBetrag.Text = "250,00"
        Wirtschaftsdatenbank_Ribbon_Auswertung(Auswahl.E2HINZUFUEGEN)
        Assert.Equal(250.0, Raten().Single().Betrag)
        W.LvRatenzahlungen.Items(0).Selected = True : W.Ratenzahlung_anzeigen()
        W.txtRatenzahlungBetrag.Text = "300,00"
        Wirtschaftsdatenbank_Ribbon_Auswertung(Auswahl.E3AENDERN)
        Assert.Equal(300.0, Raten().Single().Betrag)
        W.LvRatenzahlungen.Items(0).Selected = True : W.Ratenzahlung_anzeigen()
        Using Meldung.Antworten(DialogResult.Yes)
            Wirtschaftsdatenbank_Ribbon_Auswertung(Auswahl.E4LOESCHEN)
        End Using
        Assert.Empty(Raten())
    End Sub

    ' An instalment kept in DM (factor 1,95583): the amount entered comes back when read, also after the
    ' read record is saved again as Ändern does.
    <Fact>
    Public Sub Ratenzahlung_in_DM_behaelt_Betrag_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim S = FIMANDatenbank.GSQLServer, Md = FIMANMandant.GMandant
            Dim Rate = Function() FIMANRatenzahlung.ReadListe(S, Md).Single(Function(R) R.Objekt = "Moped")
            Try
                Assert.True(New FIMANRatenzahlung With {.Objekt = "Moped", .Haendler = "", .Konto = "", .Bemerkung = "", .Waehrung = "DM", .Betrag = 100, .Beginn = Now, .Ende = Now}.Add(S, Md))
                Assert.Equal(100.0, Rate().Betrag, 6)
                Assert.True(Rate().Change(S, Md))
                Assert.Equal(100.0, Rate().Betrag, 6)
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From Ratenzahlung WHERE Objekt = 'Moped'", S, Md)
            End Try
        End Sub)
    End Sub

    ' A magazine subscription kept in DM: its amounts come back after the read record is saved again.
    <Fact>
    Public Sub Zeitschrift_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim S = FIMANDatenbank.GSQLServer, Md = FIMANMandant.GMandant
            Dim Heft = Function() FIMANZeitschrift.ReadListe(S, Md).Single(Function(Z) Z.NAME = "Heft DM")
            Try
                Assert.True(New FIMANZeitschrift With {.NAME = "Heft DM", .VERLAG = "", .Konto = "", .KD = "", .Nummer = "", .BEMERKUNG = "", .Waehrung = "DM", .BETRAG = 12, .JA_BEITRAG = 144, .VON = Now, .BIS = Now}.Add(S, Md))
                Assert.True(Heft().Change(S, Md))
                Assert.Equal({12.0, 144.0}, {Math.Round(Heft().BETRAG, 6), Math.Round(Heft().JA_BEITRAG, 6)})
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From Zeitschrift WHERE NAME = 'Heft DM'", S, Md)
            End Try
        End Sub)
    End Sub

    ' A loan kept in DM: its amounts come back after the read loan is saved again.
    <Fact>
    Public Sub Kredit_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim S = FIMANDatenbank.GSQLServer, Md = FIMANMandant.GMandant
            Dim Kredit = Function() FIMANKredit.readListe(S, Md).Single(Function(K) K.BANK = "Bank DM")
            Try
                Assert.True(New FIMANKredit With {.BANK = "Bank DM", .VERTRAGSART = "", .Vertragsinformationen = "", .Konto = "", .VertragsNR = "", .Waehrung = "DM",
                    .BETRAG = 500, .JA_BEITRAG = 6000, .KREDITSUMME = 100000, .ANFANGS_TILGUNG = 2000, .VON = Now, .BIS = Now}.Add(S, Md))
                Assert.True(Kredit().Change(S, Md))
                Dim Gelesen = Kredit()
                Assert.Equal({500.0, 6000.0, 100000.0, 2000.0}, {Gelesen.BETRAG, Gelesen.JA_BEITRAG, Gelesen.KREDITSUMME, Gelesen.ANFANGS_TILGUNG}.Select(Function(X) Math.Round(X, 6)))
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From Kredit WHERE BANK = 'Bank DM'", S, Md)
            End Try
        End Sub)
    End Sub

    ' Dokument anzeigen: deleting a record's only document leaves the list empty.
    <Fact>
    Public Sub Dokumentanzeige_letztes_Dokument_geloescht_leert_die_Liste()
        Dokument_Modul.DokumenteLink_speichern(eQuelle.Buchung, 4711, "Beleg", "", "Beleg.pdf", "Beleg.pdf")
        HelperModul.Dokumentanzeige_Aufrufen(4711, eQuelle.Buchung)
        Dim A = FIMAN.My.MyProject.Forms.DokumentAnzeige
        A.LbDokumente.SelectedIndex = 0
        Using Meldung.Antworten(DialogResult.Yes)
            A.Loeschen()
        End Using
        Assert.Empty(A.LbDokumente.Items)
        A.Close()
    End Sub

    ' Dokument hinzufügen: a document whose file is not there is not stored, and its title and link stay
    ' for another try.
    <Fact>
    Public Sub Dokument_hinzufuegen_ohne_Datei_behaelt_die_Eingaben()
        Using D As New DokumentHinzufuegen
            D.TxtTitel.Text = "Rechnung" : D.TxtLink.Text = IO.Path.Combine(IO.Path.GetTempPath(), "fehlt.pdf")
            Programmfenster.Klick(D, "BtnDokumentSave_Click")
            Assert.Equal("Rechnung", D.TxtTitel.Text)
        End Using
    End Sub

    ' Wiki: an entry added, listed, changed and deleted; the online copy (no browser engine, no portal) holds up none of them.
    <Fact>
    Public Sub Wiki_Eintrag_hinzufuegen_auflisten_aendern_loeschen()
        FIBU_Modul.Wiki_aufrufen(Nothing)
        Dim W = FIMAN.My.MyProject.Forms.Wiki
        W.TxtBezeichnung.Text = "Rendite" : W.TxtKategorie.Text = "Begriffe" : W.RtbInfo.Text = "Ertrag"
        Using Meldung.Antworten(DialogResult.OK)                  ' "falsche Url.": the portal is not reached
            Wiki_Ribbon_Auswertung(Auswahl.E2HINZUFUEGEN)
        End Using
        Assert.Equal("", W.TxtBezeichnung.Text)
        W.cboKategorien.Text = "Begriffe"                         ' the list shows one category
        W.LvWiki.Items.Clear()
        Wiki_Ribbon_Auswertung(Auswahl.E20AKTUALISIEREN)
        Assert.Equal("Rendite", W.LvWiki.Items.Cast(Of ListViewItem).Single().Text)
        W.LvWiki.Items(0).Selected = True
        W.TxtBezeichnung.Text = "Rendite" : W.TxtKategorie.Text = "Begriffe" : W.RtbInfo.Text = "Ertrag durch Kapital"
        Wiki_Ribbon_Auswertung(Auswahl.E3AENDERN)
        Dim Eintraege = Function() FIMANWiki.ReadListeSuchbegriff("", "Begriffe", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Assert.Equal("Ertrag durch Kapital", Eintraege().Single().Info)
        W.LvWiki.Items(0).Selected = True
        Wiki_Ribbon_Auswertung(Auswahl.E4LOESCHEN)
        Assert.Empty(Eintraege())
        Assert.Empty(W.LvWiki.Items)
    End Sub

    ' A reminder snoozed for ten minutes closes its window and is not due again before then.
    <Fact>
    Public Sub Termin_zehn_Minuten_spaeter_erinnern()
        Assert.True(Termine_Modul.Termine_hinzufuegen2(Now.AddHours(2), Now, "Zahnarzt", "", Now.AddMinutes(-1), Now.AddMinutes(-1), 0, True))
        Termine_Modul.Termine_pruefen()
        Dim A = Application.OpenForms.OfType(Of TerminAnzeige)().Single()
        A.Combo1.SelectedIndex = 0
        A.btnErinnern.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of TerminAnzeige)())
        Dim T = FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single()
        Assert.InRange(T.Erinnerungs_Datum.Date + T.Erinnerungs_Uhrzeit.TimeOfDay, Now.AddMinutes(9), Now.AddMinutes(11))
        Termine_Modul.Termine_pruefen()
        Assert.Empty(Application.OpenForms.OfType(Of TerminAnzeige)())
    End Sub

    ' Darlehensentwicklung: 10.000 at 5 % with 500 a month, two years as by hand.
    <Fact>
    Public Sub Darlehen_zwei_Jahre()
        FIBU_Modul.DarlehensEntwicklung_aufrufen()
        Dim F = FIMAN.My.MyProject.Forms.DarlehensEntwicklung
        F.TxtDarlehen.Text = "10000" : F.TxtZins.Text = "5" : F.TxtRate.Text = "500"
        F.BtnBerechnen.PerformClick()
        Assert.Equal({"1", "372,20", "5.627,80", "4.372,20"}, F.LvEntwicklung.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))
        Assert.Equal({"2", "90,99", "4.372,20", "0,00"}, F.LvEntwicklung.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))
    End Sub

    ' The Script Editor's line "show modIMMOBILIENVerwaltung" opens the property screen (behind the Anlagen licence).
    <Fact>
    Public Sub Script_show_Immobilienverwaltung()
        Lizenz_Modul.GBoo_Lizenz_Anlagen = True
        Try
            ScriptEditorModul.ScriptRUN_Ausfuehren("show modIMMOBILIENVerwaltung", Nothing, Nothing, Nothing, Nothing, False, Nothing)
        Finally
            Lizenz_Modul.GBoo_Lizenz_Anlagen = False
        End Try
        Assert.True(Offen("Immobilien_Verwaltung"))
    End Sub

    ' Script Editor: opened in front, a script of two lines saved and loaded back line by line.
    <Fact>
    Public Sub Script_zwei_Zeilen_speichern_und_laden()
        ScriptEditorModul.ScriptEditor_aufrufen()
        Dim S = FIMAN.My.MyProject.Forms.ScriptEditor
        Assert.Same(S, FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.ActiveMdiChild)
        S.rtfScriptText.Text = "show modAdressen" & vbLf & "show modTermine"
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ScriptEditorModul.GStr_ScriptText = S.rtfScriptText.Text          ' as Script_speichern
        ScriptEditorModul.ScriptSave(Datei)
        S.Script_neu()
        ScriptEditorModul.ScriptLoad(Datei & ".FIS")
        S.Script_Anzeige()
        Assert.Equal({"show modAdressen", "show modTermine"}, S.rtfScriptText.Lines.Take(2))
    End Sub

    ' Taschenrechner: a second comma in one number is ignored, 1,,5 stays 1,5.
    <Fact>
    Public Sub Taschenrechner_zweites_Komma_wird_ignoriert()
        ModulAufrufe.TaschenRechner_aufrufen()
        Dim R = FIMAN.My.MyProject.Forms.TaschenRechner
        R.btnC.PerformClick()
        R.Button14.PerformClick() : R.btnKomma.PerformClick() : R.btnKomma.PerformClick() : R.Button18.PerformClick()
        Assert.Equal("1,5", R.txtDisplay.Text)
    End Sub

    ' Taschenrechner: 5, +/- and = give -5.
    <Fact>
    Public Sub Taschenrechner_Vorzeichenwechsel()
        ModulAufrufe.TaschenRechner_aufrufen()
        Dim R = FIMAN.My.MyProject.Forms.TaschenRechner
        R.btnC.PerformClick()
        R.Button18.PerformClick() : R.Button10.PerformClick() : R.btnGleich.PerformClick()
        Assert.Equal("-5", R.txtDisplay.Text)
    End Sub

    ' Script Editor: a name typed with the extension in small letters gets no second one.
    <Fact>
    Public Sub Script_speichern_mit_kleiner_Endung()
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & ".fis"
        ScriptEditorModul.GStr_ScriptText = "show modTermine"
        ScriptEditorModul.ScriptSave(Datei)
        Assert.True(IO.File.Exists(Datei))
    End Sub

    ' Termine: once the last appointment is deleted, the calendar shows none.
    <Fact>
    Public Sub Termin_geloescht_verschwindet_aus_dem_Kalender()
        Assert.True(Termine_Modul.Termine_hinzufuegen2(Now.AddDays(1), Now, "Friseur", "", Now.AddDays(1), Now.AddDays(1), 0, False))
        Termine_Modul.Termine_aufrufen()
        Dim T = FIMAN.My.MyProject.Forms.TerminVerwaltung
        Assert.NotEmpty(T.Calendar4.CalendarItems)
        For Each Termin In FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            Assert.True(Termine_Modul.Termine_loeschen2(Termin.NR))
        Next
        T.Zeiten_anzeigen(T, Format(Now(), "dd.MM.yyyy"))
        Assert.Empty(T.Calendar4.CalendarItems)
    End Sub

    <Fact>
    Public Sub Zugriffscode_ueber_10_oeffnet_nichts()
        Zugriffe_Modul.GInt_ZugangsBerechtigungs_Code_Nr = 11
        Try
            Stammdat_Modul.StammDaten_aufrufen()
            Termine_Modul.Termine_aufrufen()
            Assert.False(Offen("Stammdaten_Verwaltung") OrElse Offen("TerminVerwaltung"))
        Finally
            Zugriffe_Modul.GInt_ZugangsBerechtigungs_Code_Nr = 0
        End Try
    End Sub

    <Fact>
    Public Sub Bankkonto_ueber_den_Ribbon_speichern_und_nach_Neustart_listen()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Stammdat_Modul.StammDaten_aufrufen()
        Stammdat_Modul.BankkontenVerwalten_aufrufen()
        Dim B = FIMAN.My.MyProject.Forms.Bankkonten_Verwalten_Form
        H.editModul_Name_Ribbon_Click(Auswahl.neu)
        B.txtBezeichnung.Text = "Girokonto"
        B.txtIBAN.Text = "DE02 1002 0030 0000 0047 11"
        H.editModul_Name_Ribbon_Click(Auswahl.hinzufügen)
        Assert.Equal("DE02100200300000004711", FIMANEigeneBank.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single().IBAN)
        ' The tab of the other screen brings it in front and gives the ribbon back to its module (the start screen, without a tab, open as after a start).
        H.TabControl1.SelectedIndex = 0
        Assert.Same(FIMAN.My.MyProject.Forms.Stammdaten_Verwaltung, H.ActiveMdiChild)
        Assert.True(H.ActiveMdiChild.Width >= H.Controls.OfType(Of MdiClient).Single().ClientSize.Width)
        Assert.Equal(Modul.Stammdaten, H.MEnu_aktuelles_Modul)
        B.Close()
        Stammdat_Modul.BankkontenVerwalten_aufrufen()
        Assert.Equal("Girokonto", FIMAN.My.MyProject.Forms.Bankkonten_Verwalten_Form.LvBanken.Items(0).Text)
    End Sub

End Class

' Answers the program's next modal message box (MsgBox, MessageBox) with the given result, as a user would.
Public Module Meldung
    Public Function Antworten(Ergebnis As DialogResult) As Timer
        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fo As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Fo.Modal Then Fo.DialogResult = Ergebnis
                                 Next
                             End Sub
        Uhr.Start()
        Return Uhr
    End Function

    ' Runs Aktion on each modal window that opens while Ablauf runs, once the window waits for the
    ' user: when its message loop is idle. A timer tick could come while its Load still runs (a Load
    ' lets the info line draw with DoEvents), and Load then overwrote what Aktion chose. Nor is an
    ' idle inside DoEvents one of the window: Mono raises it there too once a DoEvents nested in it
    ' (a timer tick's info line during Load's) has ended. The timer only wakes the loop.
    Public Sub MitDialog(Aktion As Action(Of Form), Ablauf As Action)
        Dim Uhr As New Timer With {.Interval = 200}
        Dim Bereit As EventHandler = Sub()
                                         If New StackTrace().GetFrames().Any(Function(x) x.GetMethod().Name = "DoEvents") Then Exit Sub
                                         For Each Fo In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                             Aktion(Fo)
                                         Next
                                     End Sub
        AddHandler Application.Idle, Bereit
        Uhr.Start()
        Try
            Ablauf()
        Finally
            Uhr.Stop()
            RemoveHandler Application.Idle, Bereit
        End Try
    End Sub
End Module
