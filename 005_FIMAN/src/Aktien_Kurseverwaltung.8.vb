Imports System.Math
Imports System.Threading.Thread
Imports ObteNix
Imports ObteNix.ListBoxItem
Imports FIMANFassade.FIMANFassade

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form


    Private Sub lbLinks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbLinks.SelectedIndexChanged

    End Sub

    Private Sub btnLinkAktualisieren_Click(sender As Object, e As EventArgs) Handles btnLinkAktualisieren.Click
        Links_Add()
    End Sub

    Public Sub Links_Add()
        Dim TLNk_Link As New FIMANAktienLinks

        ' With no stock loaded the method does nothing and shows no message.
        If MStr_Aktiename_Kurse = "" Then
        Else
            TLNk_Link.ISIN = Trim(txtISIN.Text)
            TLNk_Link.WKN = Trim(txtWKN.Text)
            TLNk_Link.TICKER = Trim(txtTicker.Text)
            TLNk_Link.LINK = txtLinkLink.Text
            TLNk_Link.QUELLE = txtLinkQuelle.Text
            TLNk_Link.DATUM = Now
            ' Both link and source must be non-empty. Otherwise nothing is fetched or stored and
            ' the user gets a message instead.
            If TLNk_Link.LINK <> "" And TLNk_Link.LINK <> Nothing And TLNk_Link.QUELLE <> "" And TLNk_Link.QUELLE <> Nothing Then
                ' The page is downloaded here and its trimmed text is stored with the link, so the
                ' form waits for the download before the record is written. INHALT is a snapshot
                ' taken at add time.
                TLNk_Link.INHALT = Trim(Internet_Readfile(TLNk_Link.LINK))
                If TLNk_Link.Add(GSQLServer, GMandant) = False Then
                    Info_Zeile("ERROR", "Der Link " & TLNk_Link.LINK & " zur Quelle " & TLNk_Link.QUELLE & " konnte nicht importiert werden", "", False)
                End If
            Else
                Agenten_Speak("fehlende Angaben", "Es müssen eine Quellenangabe und ein gültiger Link angegeben werden.", True, True, AgentenSpeakIcons.Info)
            End If
            ' The list is reloaded in every branch: after a successful add, a failed add and
            ' rejected input alike.
            Links_anzeigen(MAktienName, GSQLServer)
        End If

    End Sub

    Public Sub Links_New()
        txtLinkLink.Text = ""
        txtLinkQuelle.Text = ""
        WvLinkInhalt.Visible = False
    End Sub

    Private Sub lbNews_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextImageTile1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tlvKursliste_Click(sender As Object, e As EventArgs)
        Kurs_anzeigen()
    End Sub

    Public Sub Kurs_anzeigen()
        If LvKursliste.SelectedItems.Count > 0 Then
            Dim IntID As Long = Get_Tag(LvKursliste)
            ' SelectedIndex is -1 when no type is chosen, and that value is passed on unchanged.
            Dim IntArt As Integer = cboArt.SelectedIndex
            EinzelKursDarstellen(IntID, IntArt)
        End If
    End Sub

    Public Sub KGV_anzeigen()
        Dim IntID As Integer
        If LvKGV.SelectedItems.Count > 0 Then
            BitteWarten_Anzeigen(True)
            MBoo_Suchbegriff_aendern = False
            IntID = Get_Tag(LvKGV)
            ' Darstellen_KGV reports no result, so edit mode below is switched on whether or not
            ' the record was found.
            Darstellen_KGV(IntID, GSQLServer)
            MBoo_Suchbegriff_aendern = True
            BitteWarten_Anzeigen(False)
            MBoo_AenderungsModus = True
            SetMode()
        End If
    End Sub

    Public Sub Dividende_anzeigen()
        Dim IntID As Integer
        Dim TempDar As FIMANAktienDividende
        Dim LBoo_OK As Boolean
        If LvDividende.SelectedItems.Count > 0 Then
            BitteWarten_Anzeigen(True)
            MBoo_Suchbegriff_aendern = False
            IntID = Get_Tag(LvDividende)
            TempDar = New FIMANAktienDividende
            LBoo_OK = TempDar.ReadNr(IntID, GSQLServer, GMandant)
            ' Edit mode and the search flag are restored only when the record could be read. After
            ' a failed read the fields keep their previous content.
            If LBoo_OK Then
                Darstellen_Dividende(TempDar)
                MBoo_Suchbegriff_aendern = True
                BitteWarten_Anzeigen(False)
                MBoo_AenderungsModus = True
                SetMode()
            End If
        End If
        ' This call hides the wait indicator on the paths where nothing is selected or ReadNr
        ' fails. The call inside the success branch covers only that path.
        BitteWarten_Anzeigen(False)

    End Sub

    ''' <summary>
    ''' When Read fails no field is touched, so the tab keeps the figures of the previously shown
    ''' entry.
    ''' </summary>
    Private Sub Darstellen_KGV(LInt_ID As Integer, LSQLServer As SQLDatenbank)
        Dim TempKGV As New FIMANAktienKGV
        If TempKGV.Read(LInt_ID, LSQLServer, GMandant) Then
            ' All numeric figures are shown with two decimals.
            txtKGV_KCV.Text = Zahlformat(TempKGV.KCV, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGV_KGV.Text = Zahlformat(TempKGV.KGV, ZAHLFORMAT_ART.Standard, False, False, 2)
            ' DATUM is an OLE Automation day count, with the whole part as days and the fraction
            ' as time of day. Only the day is shown. Values outside the OLE date range make
            ' FromOADate throw, and nothing here catches that.
            txtKGVDatum.Text = Format(Date.FromOADate(TempKGV.DATUM), "dd.MM.yyyy")
            txtKGVDividendeJahr.Text = Zahlformat(TempKGV.DIVIDENDE, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVDividendenRendite.Text = Zahlformat(TempKGV.RENDITE, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVGewinnWachstum.Text = Zahlformat(TempKGV.GEWINN_WACHSTUM, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVUmsatz.Text = Zahlformat(TempKGV.UMSATZ, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVUmsatzwachstum.Text = Zahlformat(TempKGV.UMSATZWACHSTUM, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVZeitraum.Text = TempKGV.ZEITRAUM
            txtKGVMarktkapital.Text = Zahlformat(TempKGV.MARKTKAPITAL, ZAHLFORMAT_ART.Standard, False, False, 2)
            txtKGVInfos.Text = TempKGV.INFOS
            cboWaehrungKGV.Text = TempKGV.Waehrung
        End If
    End Sub

    ''' <summary>
    ''' Opens the Link of whatever record GT_AktienNews_Daten holds at this moment. That is the
    ''' shared record the news handlers fill, not a field of the stock on screen.
    ''' </summary>
    Private Sub btnHomepage_Click(sender As Object, e As EventArgs) Handles btnHomepage.Click
        Internet_aufrufen(GT_AktienNews_Daten.Link)
    End Sub


    Private Sub cboWaehrung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWaehrung.SelectedIndexChanged
        If Not MBoo_WaehrungWirdAufgelistet Then
            ' The price list is rebuilt only while the flag is False, so filling the currency list
            ' itself does not trigger reloads. The date range is passed as OLE Automation values.
            Liste_füllen_AKTIENKURSE(MAktienName, False, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)
        End If
    End Sub

    Private Sub btnOnlineAnlegen_Click(sender As Object, e As EventArgs) Handles btnOnlineAnlegen.Click
        Try
            Dim TempAktie As New FIMANAktienName
            ' The object returned by AktienStamm_uebernehmen is the one passed on. An exception in
            ' either step is shown via Fehler.Anzeige.
            TempAktie = AktienStamm_uebernehmen(TempAktie)
            AktienOnline_anlegen(webBrowser1, TempAktie)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:btnOnlineAnlegen_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Private Sub btnVotumRefresh_Click(sender As Object, e As EventArgs) Handles btnVotumRefresh.Click
        Votum_auflisten(GSQLServer)
    End Sub

    Private Sub lbVotum_Click(sender As Object, e As EventArgs) Handles lbVotum.Click
        BitteWarten_Anzeigen(True)
        Try
            If lbVotum.Items.Count > 0 Then
                If Not lbVotum.SelectedIndex < 0 Then
                    Dim TempEintrag As ListBoxItem = lbVotum.Items(lbVotum.SelectedIndex)
                    If TempEintrag IsNot Nothing Then
                        ' CInt throws when ItemID is not numeric. The Catch reports it, and the
                        ' wait indicator is still hidden because the final call lies after the Try
                        ' block.
                        Dim IntID As Integer = CInt(TempEintrag.ItemID)
                        ' Entries with an ID of 0 or less are ignored.
                        If IntID > 0 Then
                            MBoo_Suchbegriff_aendern = False
                            Dim TempVotum As New FIMANAktienVotum
                            If TempVotum.Read(IntID, GSQLServer, GMandant) Then
                                Darstellen_Votum(TempVotum)
                                ' The news-change flag is cleared only after a successful read.
                                MBoo_Änderung_Nachrichten = False
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:lbVotum_Click", ex, ex.Message, True, True, False)
        End Try
        BitteWarten_Anzeigen(False)
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles BtnStop.Click
        ' This only sets the flag. Running work stops only where it checks MBoo_Stop.
        MBoo_Stop = True
    End Sub


#Region "Suchergebnis"

#Region "Listbox"

    Private Sub lbLinks_Click(sender As Object, e As EventArgs) Handles lbLinks.Click
        Dim TempLink As New FIMANAktienLinks

        If lbLinks.SelectedIndex < 0 Then
        Else
            Dim TempEintrag As ListBoxItem = lbLinks.Items(lbLinks.SelectedIndex)
            If lbLinks.SelectedIndex < 0 Then Exit Sub
            Dim IntID As Integer = CInt(TempEintrag.ItemID)
            ' IDs of 0 or less are ignored, as are clicks with nothing selected.
            If IntID <= 0 Then
            Else
                If TempLink.ReadNr(IntID, GSQLServer, GMandant) Then
                    ' Navigation starts before the view is made visible, and the fields show the
                    ' stored link and source.
                    GoLink(TempLink.LINK, WvLinkInhalt)
                    txtLinkLink.Text = TempLink.LINK
                    txtLinkQuelle.Text = TempLink.QUELLE
                    WvLinkInhalt.Visible = True
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Hands the stock to portfolio management as a placeholder holding. Quantity, fees and limits
    ''' are 0, and both buy price and current price come from the close field. The user is told to
    ''' complete the quantity there.
    ''' </summary>
    Private Sub BtnDepotverwaltungUebernehmen_Click(sender As Object, e As EventArgs) Handles BtnDepotverwaltungUebernehmen.Click
        Try
            If TxtAktie.Text <> "" Then
                ' A currency is required. An empty stock name ends the method without a message.
                If Trim(CboWaehrungStammdaten.Text) = "" Then
                    Info_Zeile("Info", "Bitte eine Währung angeben")
                    Exit Sub
                Else
                    Dim LstrNeueAktie As New FIMANAktienDepot
                    'benötigte Daten holen:
                    'Wertpapier Stammdaten -> 0
                    'Nr eindeutig
                    'Aktie der Bezeichnung
                    LstrNeueAktie.Aktienfirma = TxtAktie.Text.Trim
                    LstrNeueAktie.WKN = txtWKN.Text
                    LstrNeueAktie.ISIN = txtISIN.Text
                    LstrNeueAktie.Kuerzel = txtTicker.Text
                    LstrNeueAktie.NR = 0
                    LstrNeueAktie.Vermittler = ""
                    LstrNeueAktie.Ausgabekurs = ConvertToDouble(txtClose.Text)
                    LstrNeueAktie.KurswertHeute = ConvertToDouble(txtClose.Text)
                    LstrNeueAktie.Kaufdatum = Now.ToOADate
                    LstrNeueAktie.Anzahl = 0
                    LstrNeueAktie.KursdatumHeute = Now.ToOADate
                    LstrNeueAktie.EK_PAUSCH = 0
                    LstrNeueAktie.EK_PROZENT = 0
                    LstrNeueAktie.EK_CLEARING = 0
                    LstrNeueAktie.EK_COURTAGE = 0
                    LstrNeueAktie.VK_PAUSCH = 0
                    LstrNeueAktie.VK_PROZENT = 0
                    LstrNeueAktie.VK_CLEARING = 0
                    LstrNeueAktie.VK_COURTAGE = 0
                    LstrNeueAktie.VK_ZIEL = 0
                    LstrNeueAktie.EK_LIMIT = 0
                    LstrNeueAktie.STOOP_LIMIT = 0
                    LstrNeueAktie.BERECHNEN_UNTERDRÜCKEN = True
                    LstrNeueAktie.AKTIEN_ART = cboArt.SelectedIndex
                    LstrNeueAktie.DEPOT_NUMMER = 0
                    LstrNeueAktie.WertIstVerkauft = False
                    LstrNeueAktie.Verkaufspreis = 0
                    ' The currency text goes through LaengenPrüfung with a limit of 3.
                    LstrNeueAktie.WAEHRUNG = FIMANDatenbank.LaengenPrüfung(CboWaehrungStammdaten.Text, 3)
                    LstrNeueAktie.Splittingfaktor = 1
                    If LstrNeueAktie.Add(GSQLServer, GMandant) Then
                        Agenten_Speak("Übergabe", "Der Wert wurde an die Depotverwaltung übergeben. Bitte dort die Menge, etc. anpassen.", True, True, AgentenSpeakIcons.Done)
                        Refresh()
                    Else
                        Agenten_Speak("Hinzufügen zur Datenbank", "Der Datensatz kann nicht hinzugefügt werden.", True, True, AgentenSpeakIcons.Info)
                    End If
                End If

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_Hinzufügen", ex, ex.Message)
        End Try
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        If Not PanServiceMenue.Visible Then
            PanServiceMenue.Visible = True
            ' BringToFront keeps the panel above controls it overlaps while shown.
            PanServiceMenue.BringToFront()
        Else
            PanServiceMenue.Visible = False
        End If
    End Sub


    Private Sub SuchenMenue_ausblenden()
        PanServiceMenue.Visible = False
    End Sub

    Private Sub DBList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbAktienliste.SelectedIndexChanged

    End Sub

    Private Sub BtnShowBrowser_Click(sender As Object, e As EventArgs) Handles BtnShowBrowser.Click
        If webBrowser1.Visible Then
            webBrowser1.Visible = False
        Else
            webBrowser1.Visible = True
        End If
    End Sub


    Private Sub BtnChartvergleichUebernehmen_Click(sender As Object, e As EventArgs) Handles BtnChartvergleichUebernehmen.Click

        ' The trimmed name is used both for the compare window's search box and for Add.
        Dim AktienName As String = TxtAktie.Text.Trim
        AktienKurse_Doppel_Charts.TxtSuche.Text = AktienName
        Chat_Eingabe("chartvergleich")

        AktienKurse_Doppel_Charts.Add(AktienName)

    End Sub

    Private Sub BtnInternetConsorsbank_Click(sender As Object, e As EventArgs) Handles BtnInternetConsorsbank.Click
        Internet_aufrufen(TxtIntradayConsorsbank.Text)
    End Sub

#End Region


#Region "Aktienliste"

#Region "Liste LvKursliste"
    Private Sub LvKursliste_Click(sender As Object, e As EventArgs) Handles LvKursliste.Click
        Kurs_anzeigen()
    End Sub


    Private Sub LvKursliste_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvKursliste.DrawColumnHeader

    End Sub


    Private Sub LvEntwicklungen_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs)

    End Sub

    Private Sub LvKursliste_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvKursliste.DrawItem

    End Sub

    Private Sub LvKursliste_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvKursliste.DrawSubItem

    End Sub

    Private Sub LvEntwicklungen_DrawItem(sender As Object, e As DrawListViewItemEventArgs)

    End Sub

    Private Sub LvEntwicklungen_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs)

    End Sub

#End Region

#End Region

    Private Sub LvKGV_Click(sender As Object, e As EventArgs)
        KGV_anzeigen()
    End Sub

    Private Sub LvNews_Click(sender As Object, e As EventArgs)
        Dim IntID As Integer
        Dim LBoo_OK As Boolean

        BitteWarten_Anzeigen(True)
        Try
            If LvNews.SelectedItems.Count > 0 Then
                IntID = Get_Tag(LvNews)
                If LvNews.SelectedItems.Count > 0 Then
                    MBoo_Suchbegriff_aendern = False
                    LBoo_OK = AktienNews_Auswahl(1, "", IntID, GSQLServer)
                    If LBoo_OK = True Then
                        ' The entry is marked as read only after the news record was loaded.
                        News_gelesen_markieren(LvNews)
                        Darstellen_Nachrichten(0)
                        MBoo_Änderung_Nachrichten = False
                    End If
                End If
            Else
                ' With nothing selected, the news fields are cleared.
                Darstellen_Nachrichten_leer()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung_lbNews", ex, ex.Message)
        End Try
        BitteWarten_Anzeigen(False)
    End Sub

    Private Sub LvSchnellNews_DoubleClick(sender As Object, e As EventArgs)
        Dim IntID As Integer
        Dim LBoo_OK As Boolean
        OKON()
        Try
            If LvSchnellNews.SelectedItems.Count > 0 Then
                IntID = Get_Tag(LvSchnellNews)
                LBoo_OK = AktienNews_Auswahl(1, "", IntID, GSQLServer)
                If LBoo_OK = True Then
                    NewsFenster_anzeigen(GT_AktienNews_Daten)
                    News_gelesen_markieren(LvSchnellNews)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "lbSchnellNews_DoubleClick", ex, ex.Message)
        End Try
        OKOFF()
    End Sub

    Private Sub RbModulBeenden_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub


    Private Sub RbNeu_Click()
        ' Tabs are matched by Name, and the news tab has no action. The overload taking sender and
        ' e is empty; only this parameterless version dispatches.
        Select Case TcKursverwaltung.SelectedTab.Name
            Case TpStammdaten.Name
                Stammdaten_neu()
            Case TpHistorischeKurse.Name
                Kurse_New()
            Case TpNachrichten.Name
            Case TpNotizen.Name
                Notizen_neu()
            Case TpKGV.Name
                KGV_New()
            Case TpLinks.Name
                Links_New()
            Case TpDividende.Name
                Dividende_New()
            Case TpVerknuepfungen.Name
                Verknuepfungen_New()
        End Select

    End Sub

    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs)
        Select Case TcKursverwaltung.SelectedTab.Name
            Case TpStammdaten.Name
                Stammdaten_hinzufuegen()
            Case TpHistorischeKurse.Name
                Kurse_Add()
            Case TpNachrichten.Name
            Case TpNotizen.Name
                Notizen_hinzufuegen()
            Case TpKGV.Name
                KGV_Add()
            Case TpLinks.Name
                Links_Add()
            Case TpDividende.Name
                Dividende_Add()
            Case TpVerknuepfungen.Name
                Verknuepfungen_Add()
        End Select
    End Sub

    ''' <summary>
    ''' The links tab has no case here, so Change does nothing while it is selected.
    ''' </summary>
    Private Sub RbAendern_Click(sender As Object, e As EventArgs)
        Select Case TcKursverwaltung.SelectedTab.Name
            Case TpStammdaten.Name
                Stammdaten_aendern()
            Case TpHistorischeKurse.Name
                Kurse_Change()
            Case TpNachrichten.Name
            Case TpNotizen.Name
                Notizen_aendern()
            Case TpKGV.Name
                KGV_Change()
            Case TpDividende.Name
                Dividende_Change()
            Case TpVerknuepfungen.Name
                Verknuepfungen_Change()
        End Select
    End Sub

    ''' <summary>
    ''' As with Change, delete does nothing on the links or news tab.
    ''' </summary>
    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs)
        Select Case TcKursverwaltung.SelectedTab.Name
            Case TpStammdaten.Name
                Stammdaten_loeschen()
            Case TpHistorischeKurse.Name
                Kurse_Delete()
            Case TpNachrichten.Name
            Case TpNotizen.Name
                Notizen_loeschen()
            Case TpKGV.Name
                KGV_Delete()
            Case TpDividende.Name
                Dividende_Delete()
            Case TpVerknuepfungen.Name
                Verknuepfungen_Delete()
        End Select
    End Sub


    Private Sub RbProfiChart_Click(sender As Object, e As EventArgs)
        ProfiChart_darstellen()
    End Sub


    Private Sub RbChartVergleich_Click(sender As Object, e As EventArgs)
        SSCommand3_Click()
    End Sub

    Private Sub RbImport_Click(sender As Object, e As EventArgs)
        manueller_Import_von_Kursen()
    End Sub

    Private Sub RbWachstumswerte_Click(sender As Object, e As EventArgs)
        Wachstumswerte_aufrufen()
    End Sub

    Private Sub RbNews_Click(sender As Object, e As EventArgs)
        News_hierzu_melden()
    End Sub

    Private Sub RbVotum_Click(sender As Object, e As EventArgs)
        Votum_hierzu_melden()
    End Sub

    Private Sub Aktien_Kurseverwaltung_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested

    End Sub


    Private Sub lbLinks_DoubleClick(sender As Object, e As EventArgs) Handles lbLinks.DoubleClick
        Dim TempLink As New FIMANAktienLinks

        If lbLinks.SelectedIndex < 0 Then
        Else
            Dim TempEintrag As ListBoxItem = lbLinks.Items(lbLinks.SelectedIndex)
            If lbLinks.SelectedIndex < 0 Then Exit Sub
            Dim IntID As Integer = CInt(TempEintrag.ItemID)
            If IntID <= 0 Then
            Else
                If TempLink.ReadNr(IntID, GSQLServer, GMandant) Then
                    ' Unlike a single click, a double click opens the stored link through
                    ' Internet_aufrufen instead of the embedded view.
                    Internet_aufrufen(TempLink.LINK)
                End If
            End If
        End If
    End Sub


    Private Sub LvDividende_Click(sender As Object, e As EventArgs) Handles LvDividende.Click
        Dividende_anzeigen()
    End Sub

    Private Sub dtpDatumDividende_ValueChanged(sender As Object, e As EventArgs) Handles dtpDatumDividende.ValueChanged
        ' Month and year are plain integer strings. For example, a value in March gives "3", with
        ' no leading zero.
        TxtDividendeMonat.Text = dtpDatumDividende.Value.Month.ToString
        TxtDividendeJahr.Text = dtpDatumDividende.Value.Year.ToString

    End Sub

    Private Sub BtnDividendeInternet_Click(sender As Object, e As EventArgs) Handles BtnDividendeInternet.Click
        Internet_aufrufen(TxtDividendeLink.Text)
    End Sub


    Private Sub btnLinkWWW_Click(sender As Object, e As EventArgs) Handles btnLinkWWW.Click
        Internet_aufrufen(txtLinkLink.Text)
    End Sub

    Private Sub BtnAktienAuswahl_Click(sender As Object, e As EventArgs) Handles BtnAktienAuswahl.Click
        Dim GTempAktienID As FIMANAktienName = Aktien_Auswahl_Show()
        LbLVerknuepfungISIN.Text = GTempAktienID.ISIN
        LbLVerknuepfungTicker.Text = GTempAktienID.TICKER
        LbLVerknuepfungWKN.Text = GTempAktienID.WKN
        TxtVerknuepfungAktie.Text = GTempAktienID.AKTIE
        ' The selected stock's NR is kept as a string in the Tag of the name box.
        TxtVerknuepfungAktie.Tag = GTempAktienID.NR.ToString
    End Sub


    Private Sub LvVerknuepfungen_Click(sender As Object, e As EventArgs) Handles LvVerknuepfungenZu.Click
        VerknuepfungZu_anzeigen()
    End Sub

    Public Sub VerknuepfungZu_anzeigen()
        Dim IntID As Integer
        Dim TempDar As FIMANAktienVerknuepfungen
        Dim LBoo_OK As Boolean
        If LvVerknuepfungenZu.SelectedItems.Count > 0 Then
            BitteWarten_Anzeigen(True)
            MBoo_Suchbegriff_aendern = False
            IntID = Get_Tag(LvVerknuepfungenZu)
            TempDar = New FIMANAktienVerknuepfungen
            LBoo_OK = TempDar.ReadNr(IntID, GSQLServer, GMandant)
            If LBoo_OK Then
                Darstellen_Verknuepfung(TempDar)
                MBoo_Suchbegriff_aendern = True
                BitteWarten_Anzeigen(False)
                ' Darstellen_Verknuepfung has just set the mode to False and called SetMode.
                ' Setting it back to True here makes entries from the "Zu" list editable, while
                ' VerknuepfungIn_anzeigen leaves its entries at False.
                MBoo_AenderungsModus = True
                SetMode()
            End If
        End If
        BitteWarten_Anzeigen(False)
    End Sub

    Private Sub Darstellen_Verknuepfung(Verknuepfung As FIMANAktienVerknuepfungen)
        TxtVerknuepfungAktie.Text = Verknuepfung.TOCHTER_NAME
        TxtVerknuepfungBemerkung.Text = Verknuepfung.Bemerkungen
        ' Setting Value throws ArgumentOutOfRangeException when the date lies outside the picker's
        ' MinDate to MaxDate range.
        DtpVerknuepfungDatum.Value = Verknuepfung.Datum
        LbLVerknuepfungISIN.Text = Verknuepfung.TOCHTER_ISIN
        LbLVerknuepfungTicker.Text = Verknuepfung.TOCHTER_TICKER
        LbLVerknuepfungUID.Text = Verknuepfung.UID
        LbLVerknuepfungWKN.Text = Verknuepfung.TOCHTER_WKN
        ' Every display through this method ends in non-edit mode. Callers that want edit mode
        ' must switch it afterwards.
        MBoo_AenderungsModus = False
        SetMode()
    End Sub

    Private Sub BtnVerknuepfungenKursverwaltung_Click(sender As Object, e As EventArgs) Handles BtnVerknuepfungenKursverwaltung.Click
        ' Fills the search box with the linked stock's name and reruns the listing, so the linked
        ' stock can be looked up in the master data.
        TxtSuchen.Text = TxtVerknuepfungAktie.Text
        TxtSuchen.Refresh()
        auflisten(GSQLServer)
        TpStammdaten.Select()
        TpStammdaten.Refresh()
    End Sub

    Private Sub LvVerknuepfungenIn_Click(sender As Object, e As EventArgs) Handles LvVerknuepfungenIn.Click
        VerknuepfungIn_anzeigen()
    End Sub


    Public Sub VerknuepfungIn_anzeigen()
        Dim IntID As Integer
        Dim TempDar As FIMANAktienVerknuepfungen
        Dim LBoo_OK As Boolean
        If LvVerknuepfungenIn.SelectedItems.Count > 0 Then
            BitteWarten_Anzeigen(True)
            MBoo_Suchbegriff_aendern = False
            IntID = Get_Tag(LvVerknuepfungenIn)
            TempDar = New FIMANAktienVerknuepfungen
            LBoo_OK = TempDar.ReadNr(IntID, GSQLServer, GMandant)
            If LBoo_OK Then
                Darstellen_Verknuepfung(TempDar)
                BitteWarten_Anzeigen(False)
                MBoo_AenderungsModus = False
                SetMode()
            End If
        End If
        BitteWarten_Anzeigen(False)
    End Sub

    Private Sub BtnVerknuepfungenChartvergleich_Click(sender As Object, e As EventArgs) Handles BtnVerknuepfungenChartvergleich.Click
        Verknuepfungen_Chartvergleich()
    End Sub

    Public Sub Verknuepfungen_Chartvergleich()

        Chat_Eingabe("chartvergleich")
        Dim WKN As String = txtWKN.Text
        Dim ISIN As String = txtISIN.Text
        Dim TICKER As String = txtTicker.Text
        Dim UntergeordneteListe As List(Of FIMANAktienVerknuepfungen) = FIMANAktienVerknuepfungen.ReadListeTochter(WKN, ISIN, TICKER, GSQLServer, GMandant)

        ' From the list read by ReadListeTochter the HAUPT_NAME of each link is added, and from
        ' ReadListeHaupt the TOCHTER_NAME, so each link contributes the stock on its other side.
        ' The current stock itself is not added here.
        For Each TempDar As FIMANAktienVerknuepfungen In UntergeordneteListe
            AktienKurse_Doppel_Charts.Add(TempDar.HAUPT_NAME)
        Next

        Dim OberGeordneteListe As List(Of FIMANAktienVerknuepfungen) = FIMANAktienVerknuepfungen.ReadListeHaupt(txtWKN.Text, txtISIN.Text, txtTicker.Text, GSQLServer, GMandant)
        For Each TempDar As FIMANAktienVerknuepfungen In OberGeordneteListe
            AktienKurse_Doppel_Charts.Add(TempDar.TOCHTER_NAME)
        Next

        ' The search box is emptied only after all related stocks have been added.
        AktienKurse_Doppel_Charts.TxtSuche.Text = ""
    End Sub

    Private Sub RbHilfe_Click(sender As Object, e As EventArgs)
        Offline_Hilfe_anzeigen()

    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnTAB_Click(sender As Object, e As EventArgs) Handles BtnTAB.Click
        HTML_Tag_einfuegen(RtbAnmerkungen, vbTab)
    End Sub

    Private Sub BtnStammdatenAnmerkungenSchrift_Click(sender As Object, e As EventArgs) Handles BtnStammdatenAnmerkungenSchrift.Click
        Dim Schrift As New FontDialog
        Schrift.ShowColor = True
        Schrift.MinSize = 8
        Schrift.MaxSize = 20
        If Schrift.ShowDialog() = DialogResult.OK Then
            ' Name, size, style and colour are taken over into the selection. The dialog limits the
            ' size to 8 to 20 points.
            RtbAnmerkungen.SelectionFont = New Font(Schrift.Font.Name, Schrift.Font.Size, Schrift.Font.Style)
            RtbAnmerkungen.SelectionColor = Schrift.Color
        End If

    End Sub


    Private Sub BtnSchriftNotizen_Click(sender As Object, e As EventArgs) Handles BtnSchriftNotizen.Click
        Dim Schrift As New FontDialog
        Schrift.ShowColor = True
        Schrift.MinSize = 8
        Schrift.MaxSize = 20
        If Schrift.ShowDialog() = DialogResult.OK Then
            ' Same rule as for the remarks box: name, size, style and colour, with size limited to 8
            ' to 20.
            RtbNotizenBemerkungen.SelectionFont = New Font(Schrift.Font.Name, Schrift.Font.Size, Schrift.Font.Style)
            RtbNotizenBemerkungen.SelectionColor = Schrift.Color
        End If

    End Sub

    Private Sub RbAlleAuflisten_Click(sender As Object, e As EventArgs)
        ' The value is set before Aktie_suchen, which runs with it.
        MInt_Auflisten = 1
        Aktie_suchen()
    End Sub

End Class
