Imports ObteNix

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the prices of the share between the two dates (OLE Automation values) into the chart
    ''' and, when LBoo_Kursliste_fuellen is set, into LvKursliste. LBoo_Waehrungen_auflisten refills
    ''' the currency choice first; the list then uses the currency chosen there.
    ''' </summary>
    Public Sub Liste_füllen_AKTIENKURSE(ByVal AktienName As FIMANAktienName, ByVal LBoo_Waehrungen_auflisten As Boolean,
                                        ByVal ChKurse As System.Windows.Forms.DataVisualization.Charting.Chart,
                                        ByVal LDou_Datum_von As Double, ByVal LDou_Datum_bis As Double,
                                        Optional ByVal LBoo_Kursliste_fuellen As Boolean = True)

        If AktienName Is Nothing OrElse Trim(AktienName.AKTIE) = "" Then Exit Sub

        BitteWarten_Anzeigen(True)
        Info_Zeile("INFO", "Die Kurse werden geladen")

        Try
            If LBoo_Waehrungen_auflisten Then
                MBoo_WaehrungWirdAufgelistet = True
                cboWaehrung.Items.Clear()
                For Each LStr_Waehrung As String In FIMANAktienKurs.Waehrungen_ermitteln(AktienName, LDou_Datum_von, LDou_Datum_bis, GSQLServer, GMandant)
                    cboWaehrung.Items.Add(LStr_Waehrung)
                Next
                ' The share's own currency is preferred, else the first one found.
                If cboWaehrung.Items.Contains(AktienName.WAEHRUNG) Then
                    cboWaehrung.Text = AktienName.WAEHRUNG
                ElseIf cboWaehrung.Items.Count > 0 Then
                    cboWaehrung.SelectedIndex = 0
                End If
                MBoo_WaehrungWirdAufgelistet = False
            End If

            Dim LLst_Kurse As List(Of FIMANAktienKurs) = FIMANAktienKurs.ReadListe(GSQLServer, cboWaehrung.Text, AktienName, LDou_Datum_von, LDou_Datum_bis, False, GMandant)

            If LBoo_Kursliste_fuellen Then
                LvKursliste.Items.Clear()
                For Each Kurs As FIMANAktienKurs In LLst_Kurse
                    Dim lvitem As New ListViewItem(Format(Date.FromOADate(Kurs.DATUM), "dd.MM.yyyy"))
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.KursClose, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.KursOpen, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.KursHigh, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.KursLow, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.Umsatz, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Kurs.Waehrung)
                    lvitem.SubItems.Add(Helper.Zahlformat(Kurs.SPLITTINGFAKTOR, ZAHLFORMAT_ART.KURSE))
                    lvitem.SubItems.Add(Kurs.PROVIDER)
                    lvitem.Tag = Kurs.NR
                    LvKursliste.Items.Add(lvitem)
                Next
            End If

            If LLst_Kurse.Count > 0 Then
                Chart_darstellen(LLst_Kurse, ChKurse, ChartArt.Durchschnittskurse, 0, CInt(AktienName.AKTIENART), AktienName.AKTIE,
                                 False, False, False, True, ZeitAnzeige.Tag, 30)
                ChKurse.Visible = True
            Else
                ChKurse.Visible = False
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIENKURSE", ex, ex.Message)
        End Try

        BitteWarten_Anzeigen(False)
        Info_Zeile("", "")

    End Sub

    ''' <summary>
    ''' Shows the newest stored price of the share and the one before it on the current tab. With
    ''' no price the blank panel covers the fields.
    ''' </summary>
    Public Sub Darstellen_AKTIENKURS(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank)

        Dim LAktuell As New FIMANAktienKurs

        If LAktuell.ReadWknIsinKuerzel(Helper.Trim(AktienName.ISIN), Helper.Trim(AktienName.WKN), Helper.Trim(AktienName.TICKER), 1, LSQLServer,
                                       AktienName.SPLITTINGFAKTOR, AktienName.AKTIENART, GMandant) Then

            LblKursAktuell.Text = Helper.Zahlformat(LAktuell.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE)
            LblKursAktuellWaehrung.Text = LAktuell.Waehrung
            LblDatumAktuell.Text = Format(Date.FromOADate(LAktuell.DATUM), "dd.MM.yyyy")

            Dim LVortag As New FIMANAktienKurs
            If LVortag.Read(AktienName, Date.FromOADate(LAktuell.DATUM), 10, LSQLServer, GMandant) Then
                LblKursVortag.Text = Helper.Zahlformat(LVortag.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE)
                LblDatumVortag.Text = Format(Date.FromOADate(LVortag.DATUM), "dd.MM.yyyy")
                LblDifferenz.Text = Helper.Zahlformat(LAktuell.KursCloseBereinigt - LVortag.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE)
                If LVortag.KursCloseBereinigt <> 0 Then
                    LblDifferenzProzent.Text = Helper.Zahlformat((LAktuell.KursCloseBereinigt / LVortag.KursCloseBereinigt - 1) * 100, ZAHLFORMAT_ART.KURSE) & " %"
                Else
                    LblDifferenzProzent.Text = ""
                End If
            Else
                LblKursVortag.Text = ""
                LblDatumVortag.Text = ""
                LblDifferenz.Text = ""
                LblDifferenzProzent.Text = ""
            End If

            LblKursAktuell.Visible = True
            LblKursAktuellWaehrung.Visible = True
            PanAktuellUnsichtbar.Visible = False
        Else
            LblKursAktuell.Text = ""
            LblKursAktuellWaehrung.Text = ""
            LblDatumAktuell.Text = ""
            LblKursVortag.Text = ""
            LblDatumVortag.Text = ""
            PanAktuellUnsichtbar.BringToFront()
            PanAktuellUnsichtbar.Visible = True
        End If

        lblHoch52.Text = Helper.Zahlformat(AktienName.MAX52, ZAHLFORMAT_ART.KURSE)
        lblTief52.Text = Helper.Zahlformat(AktienName.MIN52, ZAHLFORMAT_ART.KURSE)
        lblHoch52Datum.Text = If(AktienName.DATUM_MAX > 0, Format(Date.FromOADate(AktienName.DATUM_MAX), "dd.MM.yyyy"), "")
        lblTief52Datum.Text = If(AktienName.DATUM_MIN > 0, Format(Date.FromOADate(AktienName.DATUM_MIN), "dd.MM.yyyy"), "")

    End Sub

    ''' <summary>
    ''' Puts one stored price into the entry fields of the price tab; the reverse of
    ''' AktienKurse_uebernehmen.
    ''' </summary>
    Public Sub Darstellen_AKTIENKURSE(ByVal Kurs As FIMANAktienKurs)
        txtClose.Text = Helper.Zahlformat(Kurs.KursClose, ZAHLFORMAT_ART.KURSE)
        txtOpen.Text = Helper.Zahlformat(Kurs.KursOpen, ZAHLFORMAT_ART.KURSE)
        txtHigh.Text = Helper.Zahlformat(Kurs.KursHigh, ZAHLFORMAT_ART.KURSE)
        txtLow.Text = Helper.Zahlformat(Kurs.KursLow, ZAHLFORMAT_ART.KURSE)
        txtUmsatzKurs.Text = Helper.Zahlformat(Kurs.Umsatz, ZAHLFORMAT_ART.KURSE)
        cboWaehrungHK.Text = Kurs.Waehrung
        txtSplittingfaktorKurs.Text = Helper.Zahlformat(Kurs.SPLITTINGFAKTOR, ZAHLFORMAT_ART.KURSE)
        txtProvider.Text = Kurs.PROVIDER
        dtpDatumKurs.Value = Date.FromOADate(Kurs.DATUM)
    End Sub

    ''' <summary>
    ''' Puts one dividend into the entry fields; the reverse of Dividende_uebernehmen.
    ''' </summary>
    Public Sub Darstellen_Dividende(ByVal Dividende As FIMANAktienDividende)
        TxtDividendeBetrag.Text = Helper.Zahlformat(Dividende.Dividende, ZAHLFORMAT_ART.KURSE)
        dtpDatumDividende.Value = Dividende.Datum
        TxtDividendeMonat.Text = Dividende.Monat.ToString
        TxtDividendeJahr.Text = Dividende.Jahr.ToString
        CboDividendeWaehrung.Text = Dividende.Waehrung
        TxtDividendeProvider.Text = Dividende.PROVIDER
        TxtDividendeLink.Text = Dividende.Link
        LblDividendeUID.Text = Dividende.UID
        MBoo_Änderung_Dividende = False
    End Sub

    Public Sub Loeschen_Dividende(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank, ByVal LInt_Nr As Integer)
        If FIMANAktienDividende.Delete(LInt_Nr, LSQLServer, GMandant) Then
            Info_Zeile("INFO", "Dividende wurde gelöscht")
        Else
            Meldung_KeinLoeschenMoeglich("Dividende")
        End If
        Dividende_auflisten(AktienName, LSQLServer)
    End Sub

    Public Sub Loeschen_Verknuepfung(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank, ByVal LInt_Nr As Integer)
        If FIMANAktienVerknuepfungen.Delete(LInt_Nr, LSQLServer, GMandant) Then
            Info_Zeile("INFO", "Verknüpfung wurde gelöscht")
        Else
            Meldung_KeinLoeschenMoeglich("Verknüpfung")
        End If
        Verknuepfungen_New()
        VerknuepfungenZu_auflisten(AktienName, LSQLServer)
    End Sub

    ''' <summary>
    ''' Lists the shares this share is linked to (it is the main side) and those linked to it (it is
    ''' the subsidiary side). Each row carries the record NR in its Tag.
    ''' </summary>
    Public Sub VerknuepfungenZu_auflisten(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank)

        BitteWarten_Anzeigen(True)
        Try
            LvVerknuepfungenZu.Items.Clear()
            LvVerknuepfungenIn.Items.Clear()

            For Each item As FIMANAktienVerknuepfungen In FIMANAktienVerknuepfungen.ReadListeHaupt(Helper.Trim(AktienName.WKN), Helper.Trim(AktienName.ISIN), Helper.Trim(AktienName.TICKER), LSQLServer, GMandant)
                Dim lvitem As New ListViewItem(item.TOCHTER_NAME)
                lvitem.SubItems.Add(Format(item.Datum, "dd.MM.yyyy"))
                lvitem.SubItems.Add(item.Bemerkungen)
                lvitem.Tag = item.NR
                lvitem.ToolTipText = item.TOCHTER_NAME
                LvVerknuepfungenZu.Items.Add(lvitem)
            Next

            For Each item As FIMANAktienVerknuepfungen In FIMANAktienVerknuepfungen.ReadListeTochter(Helper.Trim(AktienName.WKN), Helper.Trim(AktienName.ISIN), Helper.Trim(AktienName.TICKER), LSQLServer, GMandant)
                Dim lvitem As New ListViewItem(item.HAUPT_NAME)
                lvitem.SubItems.Add(Format(item.Datum, "dd.MM.yyyy"))
                lvitem.SubItems.Add(item.Bemerkungen)
                lvitem.Tag = item.NR
                lvitem.ToolTipText = item.HAUPT_NAME
                LvVerknuepfungenIn.Items.Add(lvitem)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "VerknuepfungenZu_auflisten", ex, ex.Message)
        End Try
        BitteWarten_Anzeigen(False)

    End Sub

    ''' <summary>
    ''' Fills the notes list of the share (or of the name given) with date and start of each note;
    ''' ItemID is the note number read back by List3_Click.
    ''' </summary>
    Public Sub Liste_füllen_AKTIENINFO(ByVal LSQLServer As SQLDatenbank, Optional ByVal LStr_Aktie As String = "")

        If LStr_Aktie <> "" Then MStr_Aktiename_Info = LStr_Aktie

        Try
            LbNotizen.Items.Clear()
            For Each Notiz As FIMANAktienInfo In FIMANAktienInfo.ReadListe(MStr_Aktiename_Info, Aktien_Modul.GStr_Aktien_Chart_Nummer, LSQLServer, GMandant)
                LbNotizen.Items.Add(New ListBoxItem(Format(Date.FromOADate(Notiz.Datum), "dd.MM.yyyy") & " " & LeftS(Notiz.Ersatz2, 60), Notiz.Nr))
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIENINFO", ex, ex.Message)
        End Try

    End Sub

    Public Sub Liste_füllen_Nachrichten(ByVal NachrichtenListe As ListView)
        AktienNachrichten_Auswahl(GSQLServer, Helper.Trim(txtWKN.Text), Helper.Trim(txtISIN.Text), dtpNewsVon.Value, dtpNewsBis.Value, NachrichtenListe)
    End Sub

    ''' <summary>
    ''' Category news carry the category name in their WKN, so the name is the key searched.
    ''' </summary>
    Public Sub Liste_füllen_NachrichtenKategorien(ByVal NachrichtenListe As ListView, ByVal LStr_Kategorie As String)
        AktienNachrichten_Auswahl(GSQLServer, Trim(LStr_Kategorie), Trim(LStr_Kategorie), dtpNewsVon.Value, dtpNewsBis.Value, NachrichtenListe)
    End Sub

    ''' <summary>
    ''' Shows the news held in GT_AktienNews_Daten on the news tab. Only window 0 (this tab) exists.
    ''' </summary>
    Public Sub Darstellen_Nachrichten(ByVal Lint_Fenster As Integer)
        If Lint_Fenster = 0 Then
            NewsInhalt_anzeigen(GT_AktienNews_Daten, RichTextBox1, TxtAnbieter, TxtLink, txtNachrichtenWKN, txtNachrichtenISIN,
                                dtpNachrichtenDatum, News_HTMLText, TxtPubDate)
        End If
    End Sub

    Public Sub Darstellen_Nachrichten_leer()
        RichTextBox1.Text = ""
        News_HTMLText.DocumentText = ""
        TxtAnbieter.Text = ""
        TxtLink.Text = ""
        txtNachrichtenWKN.Text = ""
        txtNachrichtenISIN.Text = ""
        TxtPubDate.Text = ""
        dtpNachrichtenDatum.Value = Now
    End Sub

    ''' <summary>
    ''' Fills the link list of the share; ItemID is the link number read back by lbLinks_Click.
    ''' </summary>
    Public Sub Links_anzeigen(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank)
        Try
            lbLinks.Items.Clear()
            For Each Link As FIMANAktienLinks In FIMANAktienLinks.ReadListeIsinWknTicker(Helper.Trim(AktienName.ISIN), Helper.Trim(AktienName.WKN), Helper.Trim(AktienName.TICKER), LSQLServer, GMandant)
                lbLinks.Items.Add(New ListBoxItem(Format(Link.DATUM, "dd.MM.yyyy") & " " & Link.QUELLE, Link.NR))
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Links_anzeigen", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the rating list of the share for the chosen date range; ItemID is the rating ID read
    ''' back by lbVotum_Click.
    ''' </summary>
    Public Sub Votum_auflisten(ByVal LSQLServer As SQLDatenbank)
        Try
            lbVotum.Items.Clear()
            For Each Votum As FIMANAktienVotum In FIMANAktienVotum.Liste(LSQLServer, Helper.Trim(txtWKN.Text), Helper.Trim(txtISIN.Text), dtpVotumVon.Value, dtpVotumBis.Value, GMandant)
                lbVotum.Items.Add(New ListBoxItem(Format(Votum.DatumStand, "dd.MM.yyyy") & " " & Votum.Institut & ": " & Votum.Votum, Votum.ID))
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Votum_auflisten", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists how the price of the share moved over fixed periods up to its newest price: period,
    ''' start date and price, end date and price, difference and percentage.
    ''' </summary>
    Public Sub Darstellen_Entwicklung()

        Dim LStr_Zeitraum() As String = {"1 Woche", "1 Monat", "3 Monate", "6 Monate", "1 Jahr", "3 Jahre", "5 Jahre"}
        Dim LInt_Tage() As Integer = {7, 30, 91, 182, 365, 1095, 1826}

        BitteWarten_Anzeigen(True)
        Try
            LvEntwicklungen.Items.Clear()

            Dim LAktuell As New FIMANAktienKurs
            If LAktuell.ReadWknIsinKuerzel(Helper.Trim(MAktienName.ISIN), Helper.Trim(MAktienName.WKN), Helper.Trim(MAktienName.TICKER), 1, GSQLServer,
                                           MAktienName.SPLITTINGFAKTOR, MAktienName.AKTIENART, GMandant) Then

                Dim LDat_Aktuell As Date = Date.FromOADate(LAktuell.DATUM)

                For i As Integer = 0 To LStr_Zeitraum.Length - 1
                    Dim LAlt As New FIMANAktienKurs
                    If LAlt.Read(MAktienName, LDat_Aktuell.AddDays(-LInt_Tage(i)), 10, GSQLServer, GMandant) Then
                        Dim lvitem As New ListViewItem(LStr_Zeitraum(i))
                        lvitem.SubItems.Add(Format(Date.FromOADate(LAlt.DATUM), "dd.MM.yyyy"))
                        lvitem.SubItems.Add(Helper.Zahlformat(LAlt.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Format(LDat_Aktuell, "dd.MM.yyyy"))
                        lvitem.SubItems.Add(Helper.Zahlformat(LAktuell.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(LAktuell.KursCloseBereinigt - LAlt.KursCloseBereinigt, ZAHLFORMAT_ART.KURSE))
                        If LAlt.KursCloseBereinigt <> 0 Then
                            lvitem.SubItems.Add(Helper.Zahlformat((LAktuell.KursCloseBereinigt / LAlt.KursCloseBereinigt - 1) * 100, ZAHLFORMAT_ART.KURSE) & " %")
                        Else
                            lvitem.SubItems.Add("")
                        End If
                        LvEntwicklungen.Items.Add(lvitem)
                    End If
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Entwicklung", ex, ex.Message)
        End Try
        BitteWarten_Anzeigen(False)

    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Standard)
        ' The pages take the window's colour as well: the pass above gives their captions, check boxes
        ' and buttons the window's dim grey, which can't be read on the dark grey the designer gives the pages.
        For Each Seite As TabPage In TcKursverwaltung.TabPages.Cast(Of TabPage).Concat(TcStammdaten.TabPages.Cast(Of TabPage))
            FIMANFarben.TabPageAnpassung(Seite, False, FormArt.Standard)
        Next
        FIMANFarben.HintergrundAnpassungControl(PanHistorischeKurse, FormArt.Standard)
    End Sub

    ''' <summary>
    ''' Shows the share (or category) picked in the list: its master data, the quick info and the
    ''' list of the tab that is open. Names not found among the shares are categories.
    ''' </summary>
    Private Sub LbAktienliste_Click(sender As Object, e As EventArgs) Handles LbAktienliste.Click
        If LbAktienliste.SelectedIndex < 0 Then Exit Sub

        BitteWarten_Anzeigen(True)
        Try
            MStr_Aktiename_Kurse = Helper.Trim(LbAktienliste.Text)
            Dim LAktie As New FIMANAktienName
            If LAktie.ReadAktie(MStr_Aktiename_Kurse, GSQLServer, GMandant) Then
                MAktienName = LAktie
                MStr_Aktiename_Info = MStr_Aktiename_Kurse
                MStr_Aktiename_KurseNummer = CStr(LAktie.NR)
                Aktien_Modul.GStr_Aktien_Chart_Name = MStr_Aktiename_Kurse
                Aktien_Modul.GStr_Aktien_Chart_Nummer = MStr_Aktiename_KurseNummer
                For Each Seite As TabPage In TcKursverwaltung.TabPages
                    Seite.Enabled = True
                Next
                TxtAktie.Enabled = True
                LblKategorie.Visible = False
                lblGesellschaft.Visible = True

                Darstellen_AKTIEN(LAktie, GSQLServer)
                SchnellInfos_anzeigen(LAktie)

                Select Case TcKursverwaltung.SelectedTab.Name
                    Case TpHistorischeKurse.Name
                        Liste_füllen_AKTIENKURSE(LAktie, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)
                    Case TpNachrichten.Name
                        Liste_füllen_Nachrichten(LvNews)
                    Case TpNotizen.Name
                        Liste_füllen_AKTIENINFO(GSQLServer)
                    Case TpKGV.Name
                        Liste_füllen_KGV(GSQLServer, MStr_Aktiename_Kurse, txtWKN.Text, txtISIN.Text, txtTicker.Text)
                    Case TpBoerseHeute.Name
                        BoerseHeute_heute(LAktie, GSQLServer)
                    Case TpBeteiligungen.Name
                        Beteiligungen_anzeigen()
                    Case TpLinks.Name
                        Links_anzeigen(LAktie, GSQLServer)
                    Case TpVotum.Name
                        Votum_auflisten(GSQLServer)
                    Case TpEntwicklung.Name
                        Darstellen_Entwicklung()
                    Case TpDividende.Name
                        Dividende_auflisten(LAktie, GSQLServer)
                    Case TpVerknuepfungen.Name
                        VerknuepfungenZu_auflisten(LAktie, GSQLServer)
                End Select
            Else
                Kategorien_auflisten(GSQLServer, MStr_Aktiename_Kurse)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:LbAktienliste_Click", ex, ex.Message, True, True)
        End Try
        BitteWarten_Anzeigen(False)
    End Sub

    ''' <summary>
    ''' Enter in the list picks the marked entry, as a click does.
    ''' </summary>
    Private Sub LbAktienliste_KeyPress(sender As Object, e As KeyPressEventArgs) Handles LbAktienliste.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then LbAktienliste_Click(sender, e)
    End Sub

    ' While the list has the focus the search is active, as for the search box.
    Private Sub LbAktienliste_GotFocus(sender As Object, e As EventArgs) Handles LbAktienliste.GotFocus
        MBoo_Aktie_suchen = True
    End Sub
    Private Sub LbAktienliste_LostFocus(sender As Object, e As EventArgs) Handles LbAktienliste.LostFocus
        MBoo_Aktie_suchen = False
    End Sub

    ''' <summary>
    ''' Saves the column widths under the keys Load reads them from, and the window position when
    ''' the form is not shown as a tab.
    ''' </summary>
    Private Sub Aktien_Kurseverwaltung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SpaltenBreite_speichern_Tabelle("Kursverwaltung", LvKursliste)
        SpaltenBreite_speichern_Tabelle("KursverwaltungKGV", LvKGV)
        SpaltenBreite_speichern_Tabelle("KursverwaltungBeteiligungen", LvBeteiligungen)
        SpaltenBreite_speichern_Tabelle("KursverwaltungAnteilseigner", LvAnteilseigner)
        SpaltenBreite_speichern_Tabelle("KursverwaltungEntwicklungen", LvEntwicklungen)
        SpaltenBreite_speichern_Tabelle("KursverwaltungSchnellNews", LvSchnellNews)
        SpaltenBreite_speichern_Tabelle("KursverwaltungNews", LvNews)
        SpaltenBreite_speichern_Tabelle("KursverwaltungDividende", LvDividende)
        SpaltenBreite_speichern_Tabelle("KursverwaltungVerknuepfungenZu", LvVerknuepfungenZu)
        SpaltenBreite_speichern_Tabelle("KursverwaltungVerknuepfungenIn", LvVerknuepfungenIn)
        If GBoo_FensterMDIDarstellung_Kursverwaltung = True Then
            Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
        Else
            Fenster_Koordinaten_speichern("Kursverwaltung", Me)
        End If
        GBoo_Offen_Aktien_Kurseverwaltung = False
    End Sub

End Class
