Imports FIMANFassade

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    Private Sub AktienKurse_verwalten4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            'Action
            If GBoo_FensterMDIDarstellung_Kursverwaltung = True Then

                pForm = TabSteuerung(pForm, Me, tp)

                Ribbon1.Visible = False

                PanKursverwaltung.Dock = DockStyle.Fill

                Me.WindowState = FormWindowState.Maximized
            Else

                Ribbon1.Visible = True

                ' The panel is sized from the current form size, before the saved coordinates are
                ' applied at 32. With a 1024x768 form and a 120 px ribbon, the panel is 1004x598.
                PanKursverwaltung.Width = Me.Width - 20
                PanKursverwaltung.Height = Me.Height - Ribbon1.Height - 50

                Me.WindowState = FormWindowState.Normal
                Fenster_Koordinaten_laden("Kursverwaltung", Me, 1024, 768)

            End If
            Me.Update()

            GBoo_Offen_Aktien_Kurseverwaltung = True
            Parameter_Aktien_laden(INI_Mandanten_Namen(), Hauptmenue_MDIForm.NotifyIcon1)
            Parameter_Laden_Boerse(Hauptmenue_MDIForm.NotifyIcon1)

            BitteWarten_Anzeigen(True)

            Info_Zeile("DEBUG", "--- Kursverwaltung wurde aufgerufen ---")

            LblKursAktuell.Visible = False
            LblKursAktuellWaehrung.Visible = False

            PanAktuellUnsichtbar.BringToFront()
            PanAktuellUnsichtbar.Visible = True

            'Währung "Euro" als Standard-Währung voreinstellen
            Waehrung_Standard(cboWaehrungHK)
            Waehrung_Standard(cboWaehrungKGV)
            Waehrung_Standard(CboDividendeWaehrung)
            Waehrung_Standard(CboWaehrungStammdaten)

            MBoo_Aktie_suchen = True

            Dim LStr_SQL_Text As String
            Dim L_Text As String = Datenbank_Pfad_pruefen(GSQLServer, True, True)
            LStr_SQL_Text = "Select AKTIE,NR from AKTIEN where AKTIE=@Suchbegriff"
            ' NAME is aliased to AKTIE so both halves of the UNION share column names and the
            ' final order by AKTIE sorts the merged list. The favourites fragment follows the
            ' category half here, not the AKTIEN half as in Aktie_suchen.
            LStr_SQL_Text &= " UNION Select NAME AKTIE,NR from AKTIEN_KATEGORIEN where NAME=@Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Dim L_SQLText As String = ""

            Try
                CreateDataTable_AKTIEN(LStr_SQL_Text, 0, GSQLServer, L_SQLText, MInt_Auflisten)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "KURSVERWALTUNG_LOAD", ex, ex.Message,, True)
            End Try


            'Grafik nicht gleich darstellen
            MBoo_Grafik_anzeigen = False

            dtpDatumKurs.Value = Now
            DtpDatumNotizen.Value = Now

            Texte_anzeigen_AktienKurse_verwalten4()

            MBoo_Aktie_suchen = False

            Märkte_auflisten()
            FilterListen_auflisten()

            'Combobox zur Darstellung der Intervalle
            Grafik_Zeitraum_auflisten(cboZeitraum, GInt_max_Anzahl_AktienZeitRaum)

            ' The flag is switched back on before dtpZeitraumVon is set, not after the whole load.
            MBoo_Grafik_anzeigen = True

            'Zeitraum von festlegen
            dtpZeitraumVon.Value = Zeit_festlegen(cboZeitraum.SelectedIndex)

            SpekulationsArten_auflisten()

            Parameter_IntradayNews_laden()

            dtpZeitraumBis.Value = Now
            ' These ranges read GInt_IntradayNews_Maximum_Anzeige after
            ' Parameter_IntradayNews_laden. A value of 7 spans from 7 days back to 7 days ahead.
            dtpNewsVon.Value = Now.AddDays(-GInt_IntradayNews_Maximum_Anzeige)

            dtpNewsBis.Value = Now.AddDays(GInt_IntradayNews_Maximum_Anzeige)
            dtpVotumVon.Value = Now.AddDays(-GInt_IntradayNews_Maximum_Anzeige)
            dtpVotumBis.Value = Now.AddDays(GInt_IntradayNews_Maximum_Anzeige)
            MBoo_Form_in_Aufbau = False

            MBoo_Aktie_suchen = False
            HelpProvider1.SetHelpKeyword(Me, "ONLINE_HILFE_Kursverwaltung")

            'Spaltenbreiten übernehmen
            SpaltenBreite_laden_Tabelle("Kursverwaltung", LvKursliste)
            SpaltenBreite_laden_Tabelle("KursverwaltungKGV", LvKGV)
            SpaltenBreite_laden_Tabelle("KursverwaltungBeteiligungen", LvBeteiligungen)
            SpaltenBreite_laden_Tabelle("KursverwaltungAnteilseigner", LvAnteilseigner)
            SpaltenBreite_laden_Tabelle("KursverwaltungEntwicklungen", LvEntwicklungen)
            SpaltenBreite_laden_Tabelle("KursverwaltungSchnellNews", LvSchnellNews)
            SpaltenBreite_laden_Tabelle("KursverwaltungNews", LvNews)
            SpaltenBreite_laden_Tabelle("KursverwaltungDividende", LvDividende)
            SpaltenBreite_laden_Tabelle("KursverwaltungVerknuepfungenZu", LvVerknuepfungenZu)
            SpaltenBreite_laden_Tabelle("KursverwaltungVerknuepfungenIn", LvVerknuepfungenIn)
            '_____________________________________________________________________________________
            Me.Refresh()
            CreateSuchenTextBox()
            BitteWarten_Anzeigen(False)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Load", ex, ex.Message,, True)
        End Try
    End Sub

    Public Sub Hilfe_Assistent(LBoo_Assistent_unterdruecken As Boolean)
        If LBoo_Assistent_unterdruecken = True Then LBoo_Assistent_unterdruecken = INIFile.Auslesen("Assistenten", "AktienKurse_verwalten4_Assistent", False)
        If LBoo_Assistent_unterdruecken = False Then
            Dim AssistentAllgemein As New AssistentAllgemein

            AssistentAllgemein.ModulName = "Assistent für 'Kursverwaltung'"
            AssistentAllgemein.ModulVerwendung = "'Kursverwaltung' verwenden"

            AssistentAllgemein.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Kursverwaltung'"
            AssistentAllgemein.Info = "Hier werden die Aktienkurse verwaltet. Kurse von anderen Anbietern können ebenfalls importiert werden. Kurse können auch graf. dargestellt werden. Informationen zu Firmen können ebenfalls im Textformat gesichert werden."
            AssistentAllgemein.OfflineHilfe = "ONLINE_HILFE_Kursverwaltung"
            AssistentAllgemein.Show()

            Vordergrund(AssistentAllgemein)
            Hauptmenue_MDIForm_Refresh()
        End If
    End Sub

    Public Sub ControlGroessenFestlegen()
        ' Fixed margins of 213 px in width and 78 px in height: a 1024x768 form gives a tab
        ' control of 811x690.
        TcKursverwaltung.Width = Me.Width - 203 - 10
        TcKursverwaltung.Height = Me.Height - 68 - 10
    End Sub

    'Spekulationsarten auflisten
    Public Sub SpekulationsArten_auflisten()
        Spekulations_Arten()
        CboSpekulation.Items.Clear()
        ' Exactly indices 0 to 7 are read, so GT_Aktie_Spekulations_Arten must hold at least eight
        ' elements once Spekulations_Arten has run.
        For dummy_int = 0 To 7
            CboSpekulation.Items.Add(GT_Aktie_Spekulations_Arten(dummy_int))
        Next
    End Sub

    Public Sub FilterListen_auflisten()
        cboFilterListe.Items.Clear()
        cboFilterListe.Items.Add("alle auflisten")
        cboFilterListe.Items.Add("Favoriten auflisten")

        ' Index 0, "alle auflisten", is preselected.
        cboFilterListe.SelectedIndex = 0
    End Sub

    Public Sub Märkte_auflisten()
        HelperModul.Märkte_auflisten(Me.cboSegment)
        HelperModul.Märkte_auflisten(Me.cboSegment2)
        HelperModul.Märkte_auflisten(Me.cboSegment3)
        HelperModul.Märkte_auflisten(Me.cboFilterMarkt)
    End Sub


    Public Sub Texte_anzeigen_AktienKurse_verwalten4()
        AktienArten_auflisten(cboArt)
        AktienArten_auflisten(cboFilterArt)
        ' Index 0 is the entry that Aktie_suchen treats as no type filter.
        cboFilterArt.SelectedIndex = 0
    End Sub

    Sub CreateDataTable_AKTIEN(ByVal LStr_SQL_Text As String, ByVal LInt_Art As Integer, ByVal LSQLServer As SQLDatenbank, ByVal LStr_Suchbegriff As String, ByVal LInt_AlleAuflisten As Integer)

        Dim LDataView As DataView

        ' Only 0 and 1 fill a list. Any other value fills nothing but still clears
        ' MBoo_AenderungsModus.
        Select Case LInt_Art
            Case 0
                LDataView = FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL_Text, LbAktienliste, GSQLServer, GMandant, LStr_Suchbegriff, LInt_AlleAuflisten)
                CreateDataTable_Listbox(LbAktienliste, LDataView)

            Case 1
                LDataView = FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL_Text, LbListeZumLoeschen, GSQLServer, GMandant, LStr_Suchbegriff, LInt_AlleAuflisten)
                CreateDataTable_Listbox(LbListeZumLoeschen, LDataView)
        End Select

        MBoo_AenderungsModus = False

    End Sub


    Private Sub Command27_Click(ByVal sender As Object,
            ByVal e As System.EventArgs)
        Suchen_nach_WKN()
    End Sub

    Private Sub Command1_Click(ByVal sender As Object,
            ByVal e As System.EventArgs)
        Suchen_nach_ISIN()
    End Sub


    Public Sub Modul_beenden()

        ' Closing is refused while MBoo_Berechnung_laeuft is True; the user is asked to wait
        ' instead.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Kursverwaltung", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.")
        End If
    End Sub


    Public Sub ProfiChart_darstellen()
        Try

            Dim LFIMANAktienName As New FIMANAktienName

            ' Three separate conditions lead to the same prompt: no name kept, no record found, or
            ' an empty chart name.
            If IsNothing(MStr_Aktiename_Kurse) = False Then
                LFIMANAktienName = Aktienname_readAktie(MStr_Aktiename_Kurse, GSQLServer)

                If LFIMANAktienName IsNot Nothing Then
                    If GStr_Aktien_Chart_Name <> "" Then
                        Aktien_Kurse_Charts_Einzel.Aktie = LFIMANAktienName

                        Aktien_Kurse_Charts_Einzel.Show()
                        Aktien_Kurse_Charts_Einzel.berechnen(Aktien_Kurse_Charts_Einzel.ChartLinieArt.Linie)

                        Vordergrund(Aktien_Kurse_Charts_Einzel)
                        Hauptmenue_MDIForm_Refresh()

                    Else
                        Call Agenten_Speak("Auswahl", "Bitte eine Aktie/Fonds auswählen.")
                    End If
                Else
                    Call Agenten_Speak("Auswahl", "Bitte eine Aktie/Fonds auswählen.")
                End If
            Else
                Call Agenten_Speak("Auswahl", "Bitte eine Aktie/Fonds auswählen.")
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:SSCommand11_Click", ex.Message & "/" & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),, True)
        End Try
    End Sub


    Public Sub SSCommand3_Click()
        KI.Chat_Eingabe("chartvergleich")

    End Sub

    Public Sub manueller_Import_von_Kursen()
        KI.Chat_Eingabe("import")
    End Sub


    Public Sub News_hierzu_melden()
        Try

            Dim i2 As String

            KI.Chat_Eingabe("newsmelden")

            ' ISIN is preferred; WKN is used only when the ISIN box is empty.
            If txtISIN.Text <> "" Then
                i2 = txtISIN.Text
            Else

                i2 = txtWKN.Text
            End If

            Dim i3 As String
            ' Identifiers accumulate separated by ";", so a field holding A becomes A;B. Reporting
            ' the same security twice appends it twice.
            If News_melden_Form.txtKennung.Text = "" Then
                i3 = i2
            Else
                i3 = News_melden_Form.txtKennung.Text & ";" & i2
            End If

            News_melden_Form.txtKennung.Text = i3
            Application_DoEvents()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "News_hierzu_melden", ex, ex.Message,, True)
        End Try


    End Sub

    Public Sub Votum_hierzu_melden()
        Votum_melden_aufrufen()

        Dim i2 As String
        If txtISIN.Text <> "" Then
            i2 = txtISIN.Text
        Else
            i2 = txtWKN.Text
        End If

        Dim i3 As String
        If News_melden_Form.txtKennung.Text = "" Then
            i3 = i2
        Else
            i3 = News_melden_Form.txtKennung.Text & ";" & i2
        End If

        ' Only ISIN and WKN are passed to the rating form.
        Votum_melden_Form.txtISIN.Text = txtISIN.Text

        Votum_melden_Form.txtWKN.Text = txtWKN.Text
    End Sub

    Private Sub Command6_Click(ByVal sender As Object,
            ByVal e As System.EventArgs)
        TxtSuchen.Text = ""
    End Sub


    Private Sub Text7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSuchen.GotFocus
        MBoo_Aktie_suchen = True
        TxtSuchen.SelectAll()
    End Sub
    Private Sub Text7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSuchen.LostFocus
        MBoo_Aktie_suchen = False
    End Sub


    Private Sub Text7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TxtSuchen.MouseDown
        ' A mouse click places the caret after GotFocus has run, so the text is selected again
        ' here.
        TxtSuchen.SelectAll()
    End Sub

    'tätigt eine Suche innerhalb der Aktiennamen
    Public Sub Aktie_suchen()

        Dim LIntFilter As Integer
        Dim Lstr_Segment, Lstr_Sql_text, LStr_Suchbegriff, LStr_Aktienart, LStr_SQL_Suchtext As String
        Dim LStr_Filter_Boerse As String

        Dim LStr_Favoriten As String = ""

        ' The term is wrapped in % on both sides, so every LIKE below matches it anywhere in the
        ' column. An empty search box matches every row with a non-null value in any searched
        ' column.
        LStr_Suchbegriff = "%" + TxtSuchen.Text + "%"
        MBoo_Aktie_suchen = True

        ' Single quotes are doubled because the market text is joined straight into the SQL string
        ' rather than bound like @Suchbegriff; for example, O'Neil becomes O''Neil inside the
        ' literal.
        LStr_Filter_Boerse = Trim(cboFilterMarkt.Text).Replace("'", "''")

        'Filter Aktienart
        LIntFilter = cboFilterArt.SelectedIndex

        If LIntFilter > 0 Then
            ' Filter index 0 adds no type condition. Any later entry is reduced by one before the
            ' comparison, so entry 3 filters AKTIENART = 2.
            LStr_Aktienart = " and AKTIENART = " & LIntFilter - 1
        Else
            LStr_Aktienart = ""
        End If

        'Favoriten-Auswahl
        LStr_Favoriten = Favoriten_auflisten(MInt_Auflisten)

        If LStr_Filter_Boerse <> "" Then
            Lstr_Segment = " and (SEGMENT like '%" & LStr_Filter_Boerse & "%' " & _
                            "or SEGMENT2 like '%" & LStr_Filter_Boerse & "%' " & _
                            "or SEGMENT3 like '%" & LStr_Filter_Boerse & "%')"
        Else
            Lstr_Segment = ""
        End If

        LStr_SQL_Suchtext = " (AKTIE like @Suchbegriff " & vbNewLine &
                              "                                    or INFO like @Suchbegriff " & vbNewLine &
                              "                                    or KENNNR like @Suchbegriff " & vbNewLine &
                              "                                    or ISIN like @Suchbegriff " & vbNewLine &
                              "                                    or TICKER2 like @Suchbegriff " & vbNewLine &
                              "                                    or IntradayYahoo like @Suchbegriff " & vbNewLine &
                              "                                    or SUCHNAME like @Suchbegriff " & vbNewLine &
                              "                                    or TICKER like @Suchbegriff) "

        Lstr_Sql_text = "Select AKTIE,NR from AKTIEN where" & LStr_SQL_Suchtext & Lstr_Segment & _
            LStr_Aktienart & LStr_Favoriten & " "

        ' The category half of the UNION is added only when MInt_Auflisten is 1. Its ORDER BY
        ' sorts the whole UNION, so nothing may be appended after it. Otherwise the query has no
        ' ORDER BY.
        If MInt_Auflisten = 1 Then Lstr_Sql_text &= " UNION Select NAME AKTIE,NR from AKTIEN_KATEGORIEN where NAME like @Suchbegriff order by AKTIE"
        Try
            CreateDataTable_AKTIEN(Lstr_Sql_text, 0, GSQLServer, LStr_Suchbegriff, MInt_Auflisten)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message,, True)
        End Try

        MBoo_Aktie_suchen = False

    End Sub

    ''' <summary>
    ''' Every keystroke runs a full database query.
    ''' </summary>
    Private Sub Text7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSuchen.TextChanged
        Aktie_suchen()
    End Sub

    Public Sub Menues_deaktivieren()
        Fenster_ausschalten()
    End Sub


    'Alle Fenster ausschalten
    Public Sub Fenster_ausschalten()
        PanListeZumLoeschen.Visible = False
    End Sub


    Public Sub Darstellen_AKTIENINFO(ByVal Lint_Fenster As Integer)
        If Lint_Fenster = 0 Then

            Try
                ' Text that is not valid RTF makes the Rtf assignment throw, and the catch shows
                ' the same text as plain text.
                RtbNotizenBemerkungen.Rtf = GT_AktienInfo_Daten.Info

            Catch ex As Exception
                RtbNotizenBemerkungen.Text = GT_AktienInfo_Daten.Info
            End Try

            ' Datum is an OLE Automation number: the whole part counts days and the fraction is
            ' the time of day, so a fraction of .25 is 06:00.
            DtpDatumNotizen.Value = DateTime.FromOADate(GT_AktienInfo_Daten.Datum)
            Text8.Text = GT_AktienInfo_Daten.Ersatz2
        Else
        End If
    End Sub

    Public Sub Darstellen_Votum(votum As FIMANAktienVotum)

        txtVotum.Text = votum.Votum
        txtVotumInfos.Text = HTML_darstellen(votum.Infos)
        txtVotumInstitut.Text = votum.Institut
        dtpVotumStand.Value = votum.DatumStand
        dtpVotumGueltig.Value = votum.DatumGueltig

        MBoo_AenderungsModus = False

        SetMode()

    End Sub

    'Felder zurücksetzen
    Public Sub Darstellen_KATEGORIEN_Leerfelder()
        rtbLogo.Rtf = ""
        Label49.Text = ""
        Label79.Text = ""
        txtInfo.Text = ""
        txtSuchname.Text = ""
        Label50.Text = ""
        txtTicker.Text = ""
        LblDatumAktuell.Text = ""
        LblDatumVortag.Text = ""
        LblKursAktuell.Text = ""
        LblKursAktuellWaehrung.Text = ""
        LblKursVortag.Text = ""
        ChartAktuell.Visible = False
        txtSplittingfaktor.Text = ""
        txtSplittingfaktorKurs.Text = ""
        txtTicker2.Text = ""
        txtSuchname.Text = ""
        ' Setting SelectedIndex to 0 throws on an empty combo box, so the segment lists must
        ' already be filled by Märkte_auflisten.
        cboSegment.SelectedIndex = 0
        cboSegment2.SelectedIndex = 0
        cboSegment3.SelectedIndex = 0
        CboSpekulation.Text = ""
        cboBranche.Text = ""
        RtbAnmerkungen.Text = ""
        TxtDividende.Text = ""
        lblDividendeDatum.Text = ""
        TxtGewinn.Text = ""
        TxtCashflow.Text = ""
        TxtStammkapital.Text = ""
        TxtStreubesitz.Text = ""
        TxtLetzteHV.Text = ""
        TxtNaechsteHV.Text = ""
        TxtEmissionsjahr.Text = ""
        TxtHomepage.Text = ""
        TxtNettoKonzernumsatz.Text = ""
        TxtBuchwert.Text = ""
        TxtMarktkapitalisierung.Text = ""
        TxtBoersenwert.Text = ""
        TxtAusgabeaufschlag.Text = ""
        TxtVermGebuehren.Text = ""
        TxtLetzteMeldung.Text = ""
        CboWaehrungStammdaten.Text = ""
        lblKurspflegedatum.Text = ""
        ' Clearing ends with MBoo_AenderungsModus False, the opposite of Darstellen_AKTIEN.
        MBoo_AenderungsModus = False
        SetMode()
    End Sub

    Public Sub Darstellen_KATEGORIEN(ByVal LStr_Kategorie As String)

        Dim AktienkategorieName = Trim(LStr_Kategorie)

        ' A blank or whitespace-only name changes nothing and leaves the previous values in place.
        If Trim(AktienkategorieName) <> "" Then
            TxtAktie.Text = AktienkategorieName.Trim
            LblAktie2.Text = AktienkategorieName
            ' This overload shows NrWeb, while the overload taking a FIMANAktienName shows Nr.
            lblAktienNummer.Text = Trim(GT_AktienKategorien.NrWeb)
            ' The category name is also placed in ISIN and WKN, so reporting news or a rating for
            ' a category uses its name as the identifier.
            txtISIN.Text = AktienkategorieName
            txtWKN.Text = AktienkategorieName
            ' TxtAktie, LblAktie2, lblAktienNummer, txtISIN and txtWKN are not cleared by this
            ' call, so the category values set just above survive it.
            Darstellen_KATEGORIEN_Leerfelder()

        End If
    End Sub


    Public Sub Darstellen_KATEGORIEN(ByVal AktienName As FIMANAktienName, ByVal LStr_Kategorie As String)
        Dim AKategorieName = Trim(LStr_Kategorie)

        If Trim(AKategorieName) <> "" Then
            TxtAktie.Text = AKategorieName.Trim
            LblAktie2.Text = AKategorieName
            lblAktienNummer.Text = Trim(GT_AktienKategorien.Nr)
            txtISIN.Text = AKategorieName
            txtWKN.Text = AKategorieName
            Darstellen_KATEGORIEN_Leerfelder()

        End If
    End Sub


    Public Sub Darstellen_AKTIEN(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank)
        Try
            'Aktie anzeigen
            Dim AktienName2 = Trim(AktienName.AKTIE)

            If Trim(AktienName2) <> "" Then

                TxtAktie.Text = AktienName2.Trim
                LblAktie2.Text = AktienName2
                'Anzeige
                Dim LDbl_Import_Autoschuettung As Double

                'Logo anzeigen
                Try
                    ' Invalid RTF leaves the logo box empty rather than aborting the rest of the
                    ' display.
                    rtbLogo.Rtf = AktienName.LOGO

                Catch ex As Exception
                    rtbLogo.Rtf = ""
                End Try

                lblAktienNummer.Text = Trim(AktienName.NR)

                Label49.Text = AktienName2
                Label79.Text = Helper.Trim(AktienName.WKN)
                txtInfo.Text = Helper.Trim(AktienName.INFO)
                txtUID.Text = Helper.Trim(AktienName.UID)

                LDbl_Import_Autoschuettung = AktienName.AUSSCHÜTTUNG

                If Not MInt_Aktien_Art = 8 Then
                    If LDbl_Import_Autoschuettung > 0 Then
                        txtSuchname.Text = Zahlformat(LDbl_Import_Autoschuettung, 0, False, , 4)
                    Else
                        txtSuchname.Text = ""
                    End If
                Else
                    If LDbl_Import_Autoschuettung > 0 Then
                        txtSuchname.Text = Zahlformat(LDbl_Import_Autoschuettung, 0, False, , 4)
                    Else
                        txtSuchname.Text = ""
                    End If
                End If

                Dim LStr_WKN, LStr_ISIN As String
                LStr_WKN = Helper.Trim(AktienName.WKN)
                LStr_ISIN = Helper.Trim(AktienName.ISIN)
                txtWKN.Text = LStr_WKN
                TxtKennungWikipedia.Text = AktienName.KennungWikipedia
                txtISIN.Text = LStr_ISIN

                'Anzeige Daten oben links
                Label50.Text = LStr_WKN

                txtTicker.Text = Helper.Trim(AktienName.TICKER)

                ' Val reads only a leading number, so "3x" gives 3 and non-numeric text gives 0.
                ' The value is used directly as the cboArt index, and an index outside the list
                ' throws into the catch below.
                MInt_Aktien_Art = Val(AktienName.AKTIENART)
                cboArt.SelectedIndex = MInt_Aktien_Art


                'Textfeld mit dem Kurs Füllen:
                'Immer selber anzeigen lassen:
                Darstellen_AKTIENKURS(AktienName, LSQLServer)

                Dim LDbl_Import_Splittingfaktor As Double = AktienName.SPLITTINGFAKTOR

                ' A factor of zero or below is shown as 1.
                If LDbl_Import_Splittingfaktor > 0 Then
                    txtSplittingfaktor.Text = Zahlformat(LDbl_Import_Splittingfaktor, 0, False, , 4)
                    txtSplittingfaktorKurs.Text = Zahlformat(LDbl_Import_Splittingfaktor, 0, False, , 4)
                Else
                    txtSplittingfaktor.Text = Zahlformat(1, 0, False, , 4)
                    txtSplittingfaktorKurs.Text = Zahlformat(1, 0, False, , 4)
                End If

                txtTicker2.Text = HTML_Wandler(Helper.Trim(AktienName.TICKER2))
                txtSuchname.Text = HTML_Wandler(Helper.Trim(AktienName.SUCHNAME))

                cboSegment.Text = HTML_Wandler(Helper.Trim(AktienName.SEGMENT))
                cboSegment2.Text = HTML_Wandler(Helper.Trim(AktienName.SEGMENT2))
                cboSegment3.Text = HTML_Wandler(Helper.Trim(AktienName.SEGMENT3))

                CboSpekulation.Text = HTML_Wandler(Helper.Trim(AktienName.SPEKULATION))

                cboBranche.Text = HTML_Wandler(Helper.Trim(AktienName.BRANCHE))
                Try
                    ' As with the notes, invalid RTF falls back to plain text instead of aborting
                    ' the display.
                    RtbAnmerkungen.Rtf = AktienName.ANMERKUNGEN

                Catch ex As Exception
                    RtbAnmerkungen.Text = AktienName.ANMERKUNGEN
                End Try

                TxtDividende.Text = HTML_Wandler(Helper.Trim(AktienName.DIVIDENDE))

                ' DateTime.MinValue marks a missing dividend date and is shown as blank.
                If DateTime.Compare(AktienName.DIVIDENDE_DATUM, DateTime.MinValue) <> 0 Then
                    lblDividendeDatum.Text = Format(AktienName.DIVIDENDE_DATUM, "dd.MM.yyyy")
                Else
                    lblDividendeDatum.Text = ""
                End If

                TxtGewinn.Text = HTML_Wandler(Helper.Trim(AktienName.GEWINN))
                TxtCashflow.Text = HTML_Wandler(Helper.Trim(AktienName.CASHFLOW))
                TxtStammkapital.Text = HTML_Wandler(Helper.Trim(AktienName.STAMMKAPITAL))
                TxtStreubesitz.Text = HTML_Wandler(Helper.Trim(AktienName.STREUBESITZ))
                ' Val turns an empty or non-numeric value into 0. FromOADate then still yields a
                ' date, the OLE base date, rather than a blank field.
                TxtLetzteHV.Text = Format(DateTime.FromOADate(Val(AktienName.HVLAST)), "dd.MM.yyyy")
                TxtNaechsteHV.Text = Format(DateTime.FromOADate(Val(AktienName.HVNEXT)), "dd.MM.yyyy")

                TxtEmissionsjahr.Text = AktienName.EMISSIONSJAHR
                TxtHomepage.Text = Helper.Trim(AktienName.WWW)

                'neue Felder

                TxtNettoKonzernumsatz.Text = HTML_Wandler(Helper.Trim(AktienName.NETTOKONZERNUMSATZ))
                TxtBuchwert.Text = HTML_Wandler(Helper.Trim(AktienName.BUCHWERT))
                TxtMarktkapitalisierung.Text = HTML_Wandler(Helper.Trim(AktienName.MARKTKAPITALISIERUNG))
                TxtBoersenwert.Text = HTML_Wandler(Helper.Trim(AktienName.BOERSENWERT))
                TxtAusgabeaufschlag.Text = HTML_Wandler(Helper.Trim(AktienName.ZUSCHL_KAUF))
                TxtVermGebuehren.Text = HTML_Wandler(Helper.Trim(AktienName.ZUSCHL_VERW))
                TxtLetzteMeldung.Text = HTML_Wandler(Helper.Trim(AktienName.UMSATZTEXT))

                TxtIntradayConsorsbank.Text = HTML_Wandler(Helper.Trim(AktienName.IntradayConsorsbank))
                txtIntradayYahoo.Text = HTML_Wandler(Helper.Trim(AktienName.IntradayYahoo))

                CboWaehrungStammdaten.Text = HTML_Wandler(Helper.Trim(AktienName.WAEHRUNG))

                lblKurspflegedatum.Text = Format(DateTime.FromOADate(AktienName.KURSPFLEGEDATUM), "dd.MM.yyyy")

                Dim wiki As String
                wiki = HTML_darstellen(FIMANWikipedia.Abfrage(TxtKennungWikipedia.Text))
                ' An empty result hides both the browser and its label.
                If wiki <> "" Then
                    WbWikipedia.DocumentText = wiki
                    WbWikipedia.Visible = True
                    LblWikipediaEintrag.Visible = True
                Else
                    WbWikipedia.Visible = False
                    LblWikipediaEintrag.Visible = False
                End If

                ChkLoeschschutzKurseNachrichten.Checked = AktienName.LOESCHSCHUTZ
                ChkFavorit.Checked = AktienName.Favorit
                chkOnlineAnlegen.Visible = False
                btnOnlineAnlegen.Visible = True

                ' A loaded security sets MBoo_AenderungsModus True, while categories and votes
                ' leave it False. SetMode is always called after the flag is set.
                MBoo_AenderungsModus = True
                SetMode()
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Darstellen_AKTIEN", ex, ex.Message,, True)
        End Try

    End Sub

End Class
