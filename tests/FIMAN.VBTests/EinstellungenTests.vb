Imports FIMAN

' Hilfe: help pages go to the program's browser window at the configured help address; its browser
' control loads nothing from the help host. Programm → Ende, Abbrechen: the program stays open.
' Oberfläche keeps Auf einen Blick's FTP box.
Public Class EinstellungenTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Private ReadOnly Server As SQLDatenbank

    Public Sub New(M As TestMandant)
        Server = M.Server
        Zugriffe_Modul.User_Grundanlage()
        FIMANParameter.GBoo_Lizenz_Anzeige = False             ' the licence notice was accepted at the first start (a test's reload sets it again)
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    <Fact>
    Public Sub Onlinehilfe_laedt_nichts_vom_Hilfe_Host()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Index")
        Assert.EndsWith("ONLINE_HILFE_Index.htm", FIMAN.My.MyProject.Forms.InternetBrowser_WebView.WvBrowser.Source.ToString())
    End Sub

    <Fact>
    Public Sub Programmende_Abbrechen_laesst_das_Programm_offen()
        ScriptEditorModul.ScriptEditor_aufrufen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Index")
        Meldung.MitDialog(Sub(Fo) If TypeOf Fo Is ProgrammEnde_Form Then CType(Fo, ProgrammEnde_Form).BtnAbbrechen.PerformClick(), Sub() KI.Chat_Eingabe("programmende"))
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Assert.True(H.Visible)
        ' The open screens keep their tabs: each brings its window in front; a screen closed later takes its tab along.
        Assert.Equal(2, H.TabControl1.TabPages.Count)
        H.TabControl1.SelectedIndex = 0
        Assert.Same(FIMAN.My.MyProject.Forms.ScriptEditor, H.ActiveMdiChild)
        FIMAN.My.MyProject.Forms.ScriptEditor.Close()
        Assert.Equal("tpInternetBrowser_WebView", H.TabControl1.TabPages.Cast(Of TabPage).Single().Name)
    End Sub

    ' Einstellungen → Oberfläche → Auf einen Blick: FTP unticked (Termine ticked) and Übernehmen stays unticked after a restart.
    <Fact>
    Public Sub Oberflaeche_FTP_abgewaehlt_bleibt_nach_Neustart_abgewaehlt()
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
        Dim O = E.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single()
        O.CbAufEinenBlickTermine.Checked = True
        O.CbAufEinenBlickFTP.Checked = False
        O.btnUebernehmen.PerformClick()
        FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24) = True
        FIMANParameter.Parameter_laden_Standard(Nothing)          ' as the next start reads the settings
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("VorgabenAllgemein", True).First()
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
        Assert.False(E.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single().CbAufEinenBlickFTP.Checked)
    End Sub

    ' Einstellungen → Oberfläche: the box shows the upper toolbar as set, and Übernehmen of another change keeps it.
    <Fact>
    Public Sub Oberflaeche_Uebernehmen_laesst_die_obere_Werkzeugleiste()
        FIMANParameter.GBoo_Toolbars_Anzeige = True
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
        Dim O = E.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single()
        Assert.True(O.CbObereWerkzeugleisteAnzeigen.Checked)
        O.CbAufEinenBlickTermine.Checked = Not O.CbAufEinenBlickTermine.Checked
        O.btnUebernehmen.PerformClick()
        FIMANParameter.GBoo_Toolbars_Anzeige = False
        FIMANParameter.Parameter_laden_Standard(Nothing)          ' as the next start reads the settings
        Assert.True(FIMANParameter.GBoo_Toolbars_Anzeige)
    End Sub

    ' Einstellungen → Kurse: Übernehmen keeps a tax rate of 26,375 % as it is, and stores the chosen average period.
    <Fact>
    Public Sub Kurse_Uebernehmen_behaelt_Steuersatz_und_Durchschnitt()
        FIMANParameter.GDou_Spekulationsteuer_Satz = 26.375
        FIMANParameter.Parameter_Aktien_speichern(Nothing)
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Kurse", True).Single()
        Dim K = E.conEinstellungen.Controls.OfType(Of FENROLOR.Einstellungen_Aktienverwaltung)().Single()
        K.Combo2.SelectedIndex = 2
        K.btnUebernehmen.PerformClick()
        FIMANParameter.GDou_Spekulationsteuer_Satz = 0
        FIMANParameter.GInt_Durchschnitts_Zeiträume_Auswahl = 0
        FIMANParameter.Parameter_Aktien_laden(FENROLOR.INI.INI_Mandanten_Namen(), Nothing)          ' as the next start reads the settings
        Assert.Equal(26.375, FIMANParameter.GDou_Spekulationsteuer_Satz)
        Assert.Equal(2, FIMANParameter.GInt_Durchschnitts_Zeiträume_Auswahl)
    End Sub

    ' Einstellungen → Vorgaben allgemein: a database timeout typed that is no number; Übernehmen saves the page all the same.
    <Fact>
    Public Sub Vorgaben_allgemein_Uebernehmen_mit_getipptem_Timeout()
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("VorgabenAllgemein", True).First()
        Dim V = E.conEinstellungen.Controls.OfType(Of Einstellungen_allgemeine_Vorgaben)().Single()
        FIMANDatenbank.GSQLServer = Server          ' the client's database (a test's settings reload leaves none)
        V.ChkBitteWartenAnzeigen.Checked = Not FIMANParameter.GBoo_Bitte_warten_anzeigen
        V.cboDatenbankTimeout.Text = "lang"
        V.btnUebernehmen.PerformClick()
        FIMANParameter.GBoo_Bitte_warten_anzeigen = Not V.ChkBitteWartenAnzeigen.Checked
        FIMANParameter.Parameter_laden_Standard(Nothing)          ' as the next start reads the settings
        Assert.Equal(V.ChkBitteWartenAnzeigen.Checked, FIMANParameter.GBoo_Bitte_warten_anzeigen)
    End Sub

    ' Währung: the currency text saved is read back at the next start.
    <Fact>
    Public Sub Waehrung_speichern_behaelt_den_Text()
        Dim Text = FIMANWaehrung.GStr_Währung_Textausgabe(0)
        Try
            FIMANWaehrung.GStr_Währung_Textausgabe(0) = "Beträge in DM"
            FIMANParameter.Parameter_Speichern_Währung(Nothing, Server)
            FIMANWaehrung.GStr_Währung_Textausgabe(0) = ""
            FIMANParameter.Parameter_Währung_Laden("", Server)          ' as the next start reads the settings
            Assert.Equal("Beträge in DM", FIMANWaehrung.GStr_Währung_Textausgabe(0))
        Finally
            FIMANWaehrung.GStr_Währung_Textausgabe(0) = Text
            FIMANParameter.Parameter_Speichern_Währung(Nothing, Server)
        End Try
    End Sub

    ' Einstellungen → Börse heute: automatic import and FTP upload ticked and OK are still ticked when the page opens again.
    <Fact>
    Public Sub Boerse_heute_OK_behaelt_Import_und_FTP()
        FIMANDatenbank.GSQLServer = Server          ' the client's database (a test's settings reload leaves none)
        For Each Haken In {True, False}
            Dim B = FIMAN.My.MyProject.Forms.Einstellungen_Intraday
            B.Show()
            Assert.Equal(Not Haken, B.ChkAutomatischerImport.Checked And B.ChkFtpUpload.Checked)
            B.ChkAutomatischerImport.Checked = Haken : B.ChkFtpUpload.Checked = Haken
            B.btnOK.PerformClick()
        Next
    End Sub

    ' Einstellungen → Oberfläche: opening the page keeps the stored top chart of Auf einen Blick.
    <Fact>
    Public Sub Oberflaeche_oeffnen_behaelt_den_Top_Chart()
        FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name = "Testaktie"
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
        Assert.Equal("Testaktie", FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name)
        Assert.Equal("Testaktie", E.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single().Combo1.Text)
        ' The stock list loaded (Top Chart), the stored stock chosen and taken over: its stock number is stored,
        ' and the list loads again on the next visit.
        FIMANDatenbank.GSQLServer = Server
        Assert.True(New FIMANAktienName With {.AKTIE = "Testaktie", .WKN = "TOPC01", .ISIN = "DE000TOPC010", .WAEHRUNG = "EUR", .SPLITTINGFAKTOR = 1}.Add(Server, FIMANMandant.GMandant))
        For Each Besuch In {1, 2}
            E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find(If(Besuch = 1, "Oberflaeche", "Farbe"), True).First()
            E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
            Dim O = E.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single()
            Programmfenster.Klick(O, "Button1_Click")
            Assert.Equal("Testaktie", O.Combo1.Text)
            O.btnUebernehmen.PerformClick()
            Assert.Equal(Aktien_Modul.Aktienname_readSuchtext("TOPC01", Server).NR.ToString(), FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Nummer)
        Next
    End Sub

    ' Einstellungen → Kurs-Abos → FIMAN-Kurse, Standardwerte: the next news and the next dates file start at their first numbers.
    <Fact>
    Public Sub Kurs_Abos_Standardwerte_setzen_Nachrichten_und_Termine()
        Using Abos As New Einstellungen_Internet
            Programmfenster.Klick(Abos, "Command1_Click")
            Assert.Equal({"20000001", "50000001"}, {Abos.txtNewsNaechsteDatei.Text, Abos.txtTermineNaechsteDatei.Text})
        End Using
    End Sub

    ' Einstellungen: choosing one page after another frees the page that the new one replaces.
    <Fact>
    Public Sub Seitenwechsel_gibt_die_alte_Seite_frei()
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Farbe", True).First()
        Dim Alt = E.conEinstellungen.Controls(0)
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Oberflaeche", True).First()
        Assert.True(Alt.IsDisposed)
        Assert.IsType(Of Einstellungen_Oberfläche)(E.conEinstellungen.Controls.Cast(Of Control).Single())
    End Sub

    ' Einstellungen → Kurs-Abos → Kurslisten: a list added with "Mail bei Fehler" ticked keeps the tick.
    <Fact>
    Public Sub Kursliste_hinzufuegen_behaelt_Mail_bei_Fehler()
        KI.Chat_Eingabe("einstellungen")
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        Dim Erledigt = False
        FIMANDatenbank.GSQLServer = Server          ' the client's database (a test's settings reload leaves none)
        Meldung.MitDialog(Sub(Fo)
                              Dim Abos = TryCast(Fo, Einstellungen_Internet)
                              If Abos Is Nothing OrElse Erledigt Then Return
                              Erledigt = True
                              Abos.TcEinstellungen.SelectedTab = Abos.TabPageKurslisten
                              Abos.txtQuelle.Text = "Mailprobe"
                              Abos.ChkMailFehlerKurslisten.Checked = True
                              Programmfenster.Klick(Abos, "RbHinzufuegen_Click")
                              Abos.DialogResult = DialogResult.Cancel
                          End Sub, Sub() E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Abos", True).First())
        Assert.True(FIMANAktienDownloadliste.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(L) L.BEZEICHNUNG = "Mailprobe").MailFehler)
    End Sub

End Class
