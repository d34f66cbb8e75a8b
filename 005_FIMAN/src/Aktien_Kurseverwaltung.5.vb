Imports CalendarLibrary
Imports System.Threading

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the master record unless delete protection is checked. A new record that was never
    ''' saved has nothing in the database, so it is only discarded by showing the current stock
    ''' again.
    ''' </summary>
    Public Sub Loeschen_Stammdaten(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank, ByVal LStr_Aktiename_Kurse As String, ByVal LStr_Aktiename_Nummer As String)
        If ChkLoeschschutzKurseNachrichten.Checked = False Then
            Info_Zeile("INFO", LStr_Aktiename_Kurse + ": lösche Stammdaten", "", False)
            ' This is set before the early exit, so it also applies when only an unsaved new
            ' record is discarded.
            MBoo_Suchbegriff_aendern = True

            ' Returns before the wait indicator is shown, so the calls at the end of the method do
            ' not run on this path.
            If MBoo_Neusatz_Stamm = True Then
                Darstellen_AKTIEN(AktienName, LSQLServer)
                MBoo_Neusatz_Stamm = False
                MBoo_Änderung_Stamm = False
                Exit Sub
            End If

            Call BitteWarten_Anzeigen(True)
            Dim lBoo As Boolean = False
            Try
                ' An exception is shown and swallowed. The form is cleared and the list searched
                ' again whatever the outcome.
                lBoo = FIMANAktienName.Delete(LStr_Aktiename_Kurse, LStr_Aktiename_Nummer, LStr_Aktiename_Nummer, LSQLServer, GMandant)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Löschen_Stammdaten", ex, ex.Message, True, True, False)
            End Try
            Call Stammdaten_neu()
            Call Aktie_suchen()
        Else
            Call Agenten_Speak("Löschschutz", "Hier ist ein Löschschutz aktiviert und daher kann dieser Wert nicht gelöscht werden.", True, True, AgentenSpeakIcons.Information)
        End If
        Call BitteWarten_Anzeigen(False)

        Call Aktie_suchen()
    End Sub

    ''' <summary>
    ''' Resets the master data fields for a new entry. Defaults are splitting factor 1, currency
    ''' EUR, the first type, online creation checked and delete protection off.
    ''' </summary>
    Public Sub Stammdaten_neu()

        TxtAktie.Text = ""
        LblAktie2.Text = ""
        rtbLogo.Rtf = ""
        txtInfo.Text = ""
        txtTicker2.Text = ""
        txtSuchname.Text = ""
        txtISIN.Text = ""
        txtWKN.Text = ""
        TxtKennungWikipedia.Text = ""
        txtTicker.Text = ""
        LblKursAktuell.Text = ""
        LblKursAktuellWaehrung.Text = ""
        LblDatumAktuell.Text = ""
        txtSplittingfaktor.Text = "1"
        LblKursVortag.Text = ""
        TxtGewinn.Text = ""
        LblDatumVortag.Text = ""
        lblHoch52.Text = ""
        lblTief52.Text = ""
        lblHoch52Datum.Text = ""
        lblTief52Datum.Text = ""
        TxtDividende.Text = ""
        lblDividendeDatum.Text = ""
        TxtCashflow.Text = ""
        TxtNettoKonzernumsatz.Text = ""
        TxtStammkapital.Text = ""
        TxtStreubesitz.Text = ""
        TxtBuchwert.Text = ""
        TxtMarktkapitalisierung.Text = ""
        TxtBoersenwert.Text = ""
        TxtNaechsteHV.Text = ""
        TxtEmissionsjahr.Text = ""
        TxtLetzteHV.Text = ""
        TxtHomepage.Text = ""
        TxtAusgabeaufschlag.Text = ""
        TxtVermGebuehren.Text = ""
        TxtLetzteMeldung.Text = ""
        CboWaehrungStammdaten.Text = "EUR"
        RtbAnmerkungen.Text = ""
        ' Setting index 0 raises cboArt.SelectedIndexChanged, which updates MInt_Aktien_Art and
        ' the module-wide chart type. No event is raised if the index was already 0.
        cboArt.SelectedIndex = 0
        cboSegment.Text = "geregelter Markt"
        cboBranche.Text = ""
        cboSegment2.Text = Konstante.Segment_Standard()
        cboSegment3.Text = Konstante.Segment_Standard()
        CboSpekulation.Text = ""
        txtIntradayYahoo.Text = "Bitte beschreiben !"
        txtUID.Text = ""
        chkOnlineAnlegen.Checked = True
        chkOnlineAnlegen.Visible = True
        btnOnlineAnlegen.Visible = False

        ChkLoeschschutzKurseNachrichten.Checked = False

        ChkFavorit.Checked = False

        ' The identifiers tab is selected before TxtAktie.Focus(), because a control on a hidden
        ' tab page cannot take focus.
        TcStammdaten.SelectedTab = TcStammdaten.TabPages!TpKennungen
        TxtAktie.Focus()

        ' This is reset after all fields, so the record starts unmodified even if the assignments
        ' above raised change events.
        MBoo_Änderung_Stamm = False


    End Sub


    ''' <summary>
    ''' Builds a price from the form. If addWeb accepts it, the price is also filled into the
    ''' portal's web form and submitted. Afterwards it is saved locally and the list is reloaded for
    ''' the chosen date range.
    ''' </summary>
    Public Sub Kurse_Add()
        Dim lKursClass As New FIMANAktienKurs

        If AktienKurse_uebernehmen(True, lKursClass) Then
            Dim lKursClassOnline As New FIMANAktienKursOnline

            If lKursClassOnline.addWeb(GSQLServer, lKursClass, FIMANAktienKursOnline.TageskursArt.EOD_0) Then
                Info_Zeile("INFO", "Kurs wurde ergänzt und wird nun ins Portal übertragen", "")

                ' When no portal address is loaded, the built-in address is used.
                Internet_Modul.Internet_Pfade_laden()
                If GHomepage.AktienKursMelden = "" Then
                    GHomepage.AktienKursMelden = Konstante.AktienKursMelden
                End If

                ' Or evaluates all three tests. In VB an unset string compares equal to "", so
                ' Nothing counts as missing too. A missing value only warns: the price is still
                ' saved locally below.
                If lKursClassOnline.ISIN = "" Or lKursClassOnline.Aktienfirma = "" Or lKursClassOnline.UID = "" Then
                    Call Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Warning)
                Else
                    Try
                        ' Navigate loads asynchronously on the UI thread, so the loop polls
                        ' ReadyState every 500 ms and pumps messages in between. Without
                        ' Application_DoEvents the page could never finish loading. The loop ends
                        ' at Complete, or at once where no browser engine loads the page (it stays
                        ' Uninitialized).
                        webBrowser1.Navigate(New System.Uri(GHomepage.AktienKursMelden))
                        Do Until webBrowser1.ReadyState = WebBrowserReadyState.Complete OrElse webBrowser1.ReadyState = WebBrowserReadyState.Uninitialized
                            Thread.Sleep(500)
                            Application_DoEvents()
                        Loop

                        ' The element IDs must match the field names of the portal's form. If an
                        ' ID is missing, All returns Nothing, the SetAttribute call throws, and
                        ' the catch below reports it as a wrong URL.
                        webBrowser1.Document.All("txtAktienfirma").SetAttribute("value", lKursClassOnline.Aktienfirma.Trim)
                        webBrowser1.Document.All("txtISIN").SetAttribute("value", lKursClassOnline.ISIN)
                        webBrowser1.Document.All("txtWKN").SetAttribute("value", lKursClassOnline.WKN)
                        webBrowser1.Document.All("txtProvider").SetAttribute("value", lKursClassOnline.Provider)
                        webBrowser1.Document.All("txtKursClose").SetAttribute("value", lKursClassOnline.KursClose.ToString)
                        webBrowser1.Document.All("txtKursOpen").SetAttribute("value", lKursClassOnline.KursOpen.ToString)
                        webBrowser1.Document.All("txtKursHigh").SetAttribute("value", lKursClassOnline.KursHigh.ToString)
                        webBrowser1.Document.All("txtKursLow").SetAttribute("value", lKursClassOnline.KursLow.ToString)
                        webBrowser1.Document.All("txtSplittingfaktor").SetAttribute("value", lKursClassOnline.Splittingfaktor.ToString)
                        webBrowser1.Document.All("txtDatum").SetAttribute("value", Format(lKursClassOnline.Datum, "dd.MM.yyyy"))
                        webBrowser1.Document.All("txtZeit").SetAttribute("value", Format(lKursClassOnline.Uhrzeit, "HH:mm"))
                        webBrowser1.Document.All("txtWaehrung").SetAttribute("value", lKursClassOnline.Waehrung)
                        webBrowser1.Document.All("txtTicker").SetAttribute("value", lKursClassOnline.Ticker)
                        webBrowser1.Document.All("txtKursArt").SetAttribute("value", lKursClassOnline.KursArt.ToString)
                        webBrowser1.Document.All("txtInfo").SetAttribute("value", lKursClassOnline.Info)

                        ' The portal receives a point as the decimal separator, so the comma from
                        ' the current culture is replaced, e.g. "1,0856" becomes "1.0856".
                        Dim EuroFaktor As String = Help.WaehrungsFaktor(lKursClassOnline.Waehrung).ToString.Replace(",", ".")
                        webBrowser1.Document.All("txtEurofaktor").SetAttribute("value", EuroFaktor)

                        webBrowser1.Document.All("txtUID").SetAttribute("value", lKursClassOnline.UID)

                        webBrowser1.Document.Forms(0).InvokeMember("submit")

                        Info_Zeile("INFO", "Kurs wurde gesendet", "")

                    Catch ex As Exception
                        MessageBox.Show("falsche Url.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If


            End If

            ' This local save runs whether the portal step succeeded, was skipped or failed.
            If lKursClass.Add(GSQLServer, GMandant) Then
                Info_Zeile("INFO", "Kurs wurde gespeichert", "")


                Kurse_New()
                Liste_füllen_AKTIENKURSE(MAktienName, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate)
            Else
                Meldung_UebernameNichtMoeglich("Kurse")
            End If
        Else
            Meldung_UebernameNichtMoeglich("Kurse")
        End If
    End Sub

    ''' <summary>
    ''' Changes the selected price in the list, using the row tag as the record number. With no row
    ''' selected nothing is saved and no message appears.
    ''' </summary>
    Public Sub Kurse_Change()
        Try
            Dim lKursClass As New FIMANAktienKurs

            If AktienKurse_uebernehmen(False, lKursClass) Then
                If LvKursliste.SelectedItems.Count > 0 Then
                    Dim lTag As Long = Helper.Get_Tag(LvKursliste)
                    lKursClass.NR = lTag

                    If lKursClass.Change(GSQLServer, GMandant) Then
                        Kurse_New()
                        Liste_füllen_AKTIENKURSE(MAktienName, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)
                    Else
                        Meldung_UebernameNichtMoeglich("Kurse")
                    End If

                End If
            Else
                Meldung_UebernameNichtMoeglich("Kurse")
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kurse_aendern", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the selected price by its record number. 6 is the Yes
    ''' result of MsgBox. A tag of zero or less is reported instead of deleted.
    ''' </summary>
    Public Sub Kurse_Delete()

        Dim Answer As Integer
        Answer = MsgBox("Wollen Sie diesen Kurs wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        If Answer = 6 Then
            If LvKursliste.SelectedItems.Count > 0 Then
                Dim lTag As Long = Helper.Get_Tag(LvKursliste)
                If lTag > 0 Then

                    ' Str$ puts a leading space before a positive number, e.g. Str$(42) = " 42",
                    ' so Trim removes it before the number goes into the SQL text.
                    Call Datenbank_Befehl("Delete From AKTIENKURSE WHERE NR = " + Trim(Str$(lTag)), GSQLServer, GMandant)

                    Kurse_New()
                    Liste_füllen_AKTIENKURSE(MAktienName, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)
                Else
                    Meldung_KeinLoeschenMoeglich("Kurse")
                End If
            End If
        End If

    End Sub

    Public Sub Meldung_KeinLoeschenMoeglich(ByVal LStr_Methode As String)
        Call Agenten_Speak("kein Löschen möglich", "Es konnte kein Wert ermittelt werden.", True, True, AgentenSpeakIcons.Error)
        Call Info_Zeile("ERROR", "Der eingegebene Wert konnte nicht gelöscht werden: " + LStr_Methode, "", False)
    End Sub

    Public Sub Meldung_UebernameNichtMoeglich(ByVal LStr_Methode As String)
        Call Agenten_Speak("fehlerhafte Eingabe", "Der eingegebene Wert konnte nicht übernommen werden.", True, True, AgentenSpeakIcons.Error)
        Call Info_Zeile("ERROR", "Der eingegebene Wert konnte nicht übernommen werden: " + LStr_Methode, "", False)
    End Sub

    ''' <summary>
    ''' Clears the price entry fields. Currency goes back to EUR and the change flag is reset before
    ''' the single price display is refreshed.
    ''' </summary>
    Public Sub Kurse_New()
        txtClose.Text = ""
        txtOpen.Text = ""
        txtHigh.Text = ""
        txtLow.Text = ""
        txtUmsatzKurs.Text = ""
        cboWaehrungHK.Text = "EUR"
        txtSplittingfaktorKurs.Text = ""
        txtProvider.Text = ""

        txtClose.Focus()
        MBoo_Änderung_Kurse = False
        EinzelkursAnzeige()
    End Sub


    ''' <summary>
    ''' Keeps the selected type both on the form and module-wide for the chart.
    ''' </summary>
    Private Sub Combo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboArt.SelectedIndexChanged
        MInt_Aktien_Art = cboArt.SelectedIndex
        Aktien_Modul.GInt_Aktien_Chart_Art = MInt_Aktien_Art
    End Sub
    ''' <summary>
    ''' Only acts while the chart is shown. The range runs from the start derived from the chosen
    ''' period index up to now.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboZeitraum.SelectedIndexChanged
        If MBoo_Grafik_anzeigen Then
            dtpZeitraumVon.Value = Help.Zeit_festlegen(cboZeitraum.SelectedIndex)
            dtpZeitraumBis.Value = Now
            Liste_füllen_AKTIENKURSE(MAktienName, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)

            MBoo_Aktie_suchen = False
        End If
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKurseRefresh.Click
        Liste_füllen_AKTIENKURSE(MAktienName, True, chaHistory, dtpZeitraumVon.Value.ToOADate, dtpZeitraumBis.Value.ToOADate, True)
    End Sub

    Private Sub Combo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilterMarkt.SelectedIndexChanged
        Call Aktie_suchen()
    End Sub
    Private Sub Combo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilterArt.SelectedIndexChanged
        Call Aktie_suchen()
    End Sub

    Private Sub Suchen_nach_Kategorien()
        Suche.ShowDialog()
        If Not Suche.Cancel Then
            Dim SQLText As String
            Dim Suchbegriff As String = "%" + Suche.Suchbegriff + "%"

            SQLText = "Select * from AKTIEN_KATEGORIEN where NAME like @Suchbegriff " + Favoriten_auflisten(MInt_Auflisten) + Favoriten_auflisten(MInt_Auflisten) + " order by NAME"

            Try
                CreateDataTable_AKTIEN(SQLText, 0, GSQLServer, Suchbegriff, MInt_Auflisten)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN_KATEGORIEN", ex, ex.Message, True, True, False)
            End Try

            Call Fenster_ausschalten()
        Else
        End If

    End Sub

    ''' <summary>
    ''' Contains match on ISIN, e.g. "DE00" finds every ISIN containing that text.
    ''' </summary>
    Private Sub Suchen_nach_ISIN()
        Suche.ShowDialog()
        If Not Suche.Cancel Then
            Dim SQLText As String
            Dim Suchbegriff As String = "%" + Suche.Suchbegriff + "%"

            SQLText = "Select * from AKTIEN where ISIN like @Suchbegriff " + Favoriten_auflisten(MInt_Auflisten) + " order by AKTIE"

            Try
                CreateDataTable_AKTIEN(SQLText, 0, GSQLServer, Suchbegriff, MInt_Auflisten)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True, False)
            End Try
            Call Fenster_ausschalten()

        Else
        End If

    End Sub

    ''' <summary>
    ''' The term is passed without wildcards, so it matches only exactly unless the user types % or
    ''' _ in it.
    ''' </summary>
    Private Sub Suchen_nach_WKN()
        Suche.ShowDialog()
        If Not Suche.Cancel Then
            Dim SQLText As String
            Dim Suchbegriff As String = Suche.Suchbegriff

            SQLText = "Select * from AKTIEN where KENNNR like @Suchbegriff " + Favoriten_auflisten(MInt_Auflisten) + " order by AKTIE"

            Try
                CreateDataTable_AKTIEN(SQLText, 0, GSQLServer, Suchbegriff, MInt_Auflisten)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True, False)
            End Try
            Call Fenster_ausschalten()

        Else
        End If

    End Sub

    ''' <summary>
    ''' Fills the shared GT_AktienInfo_Daten only when a stock is selected and note text exists. The
    ''' note is stored as RTF, and names are cut to 40 characters.
    ''' </summary>
    Public Sub AktienNotizen_uebernehmen(ByVal LBoo_Art As Boolean)

        If MStr_Aktiename_Kurse <> "" Then
            If RtbNotizenBemerkungen.Text <> "" Then
                If DtpDatumNotizen.Value <> Nothing Then
                    GT_AktienInfo_Daten.Aktienfirma = LeftS(MStr_Aktiename_Info, 40)
                    GT_AktienInfo_Daten.Datum = DtpDatumNotizen.Value.ToOADate
                    GT_AktienInfo_Daten.Info = RtbNotizenBemerkungen.Rtf
                    GT_AktienInfo_Daten.Ersatz2 = LeftS(Text8.Text, 40)
                Else
                    Info_Zeile("WARNUNG", "Notizen: Es fehlt ein Datum", "", False)
                End If
            Else
                Info_Zeile("WARNUNG", "Notizen: Es gibt keinen Text", "", False)
            End If
        Else
            Info_Zeile("WARNUNG", "Notizen: Es wurde keine Aktie/Fonds ausgewählt", "", False)
            LbAktienliste.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns silently when no date is entered. DateValue throws for text it cannot parse, and
    ''' nothing here catches it. INFOS is cut to 255 characters.
    ''' </summary>
    Public Sub AktienKGV_uebernehmen(ByVal LBoo_Art As Boolean)

        If MStr_Aktiename_Kurse <> "" Then
            If txtKGVDatum.Text = "" Then
                Exit Sub
            End If

            GT_AktienKGV_Daten.AKTIENFIRMA = LeftS(MStr_Aktiename_Kurse, 40)
            GT_AktienKGV_Daten.DATUM = DateValue(txtKGVDatum.Text).ToOADate

            GT_AktienKGV_Daten.ZEITRAUM = LeftS(txtKGVZeitraum.Text, 40)

            GT_AktienKGV_Daten.KGV = ConvertToDouble(txtKGV_KGV.Text)

            GT_AktienKGV_Daten.KCV = ConvertToDouble(txtKGV_KCV.Text)

            GT_AktienKGV_Daten.RENDITE = ConvertToDouble(txtKGVDividendenRendite.Text)

            GT_AktienKGV_Daten.GEWINN_WACHSTUM = ConvertToDouble(txtKGVGewinnWachstum.Text)

            GT_AktienKGV_Daten.DIVIDENDE = ConvertToDouble(txtKGVDividendeJahr.Text)

            GT_AktienKGV_Daten.UMSATZ = ConvertToDouble(txtKGVUmsatz.Text)

            GT_AktienKGV_Daten.UMSATZWACHSTUM = ConvertToDouble(txtKGVUmsatzwachstum.Text)

            GT_AktienKGV_Daten.MARKTKAPITAL = ConvertToDouble(txtKGVMarktkapital.Text)

            GT_AktienKGV_Daten.INFOS = LeftS(txtKGVInfos.Text, 255)
            GT_AktienKGV_Daten.WKN = txtWKN.Text
            GT_AktienKGV_Daten.KUERZEL = txtTicker.Text
            GT_AktienKGV_Daten.ISIN = txtISIN.Text
            GT_AktienKGV_Daten.PROVIDER = "manuell"

            GT_AktienKGV_Daten.Waehrung = cboWaehrungKGV.Text
        Else
            MsgBox("Bitte Aktienfirma auswählen!", MsgBoxStyle.Critical, "Problem")
            LbAktienliste.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Fills clsAktie from the form. Returns True only when the date is not in the future, a stock
    ''' is selected, its number label is set and a close price was entered. Otherwise the object is
    ''' left partly or wholly unset.
    ''' </summary>
    Public Function AktienKurse_uebernehmen(ByVal LBoo_Art As Boolean, ByVal clsAktie As FIMANAktienKurs) As Boolean
        Dim Datum As Double
        Dim lStr_Datum As String
        Dim lStr_Aktiename, lStr_Aktienummer As String
        Dim dblSplitting As Double
        Dim lBoo_Ergebnis As Boolean = False

        Try
            If dtpDatumKurs.Value <= Now Then
                BitteWarten_Anzeigen(True)

                lStr_Datum = Format(dtpDatumKurs.Value, "dd.MM.yyyy")
                lStr_Aktiename = MStr_Aktiename_Kurse
                lStr_Aktienummer = lblAktienNummer.Text

                If lStr_Aktiename = "" Then
                    MsgBox("Bitte Aktienfirma auswählen!", MsgBoxStyle.Critical, "Problem")
                    txtClose.Focus()
                    lBoo_Ergebnis = False
                    Return lBoo_Ergebnis
                End If

                If lStr_Aktiename <> "" And lStr_Aktienummer <> "" Then

                    If txtClose.Text <> "" Then

                        If lStr_Datum <> "" Then
                            ' AKTIENFIRMA takes the stock number, not its name, cut to 40
                            ' characters.
                            clsAktie.AKTIENFIRMA = LeftS(lStr_Aktienummer, 40)
                            Datum = DateValue(lStr_Datum).ToOADate

                            If txtClose.Text = "" Then
                                txtClose.Text = "0"
                            End If

                            ' dblFaktor stays 1 for every type, so prices are stored as entered.
                            Dim dblFaktor As Double = 1

                            Select Case MInt_Aktien_Art
                                Case 8

                                Case Else
                                    dblFaktor = 1
                            End Select

                            clsAktie.KursClose = ConvertToDouble(txtClose.Text) * dblFaktor
                            clsAktie.KursOpen = ConvertToDouble(txtOpen.Text) * dblFaktor
                            clsAktie.KursHigh = ConvertToDouble(txtHigh.Text) * dblFaktor
                            clsAktie.KursLow = ConvertToDouble(txtLow.Text) * dblFaktor
                            clsAktie.DATUM = Datum
                            clsAktie.KursDatum = dtpDatumKurs.Value


                            ' An empty or non-numeric splitting factor counts as 1.
                            If Not IsNumeric(txtSplittingfaktorKurs.Text) Then
                                dblSplitting = 1
                            Else
                                dblSplitting = ConvertToDouble(txtSplittingfaktorKurs.Text)
                            End If
                            clsAktie.SPLITTINGFAKTOR = dblSplitting

                            ' An empty turnover is written back to the text box as "0" before
                            ' conversion.
                            If txtUmsatzKurs.Text = "" Then
                                txtUmsatzKurs.Text = "0"
                            End If

                            clsAktie.Waehrung = cboWaehrungHK.Text
                            clsAktie.WKN = txtWKN.Text
                            clsAktie.ISIN = txtISIN.Text
                            clsAktie.TICKER = txtTicker.Text
                            clsAktie.Umsatz = ConvertToDouble(txtUmsatzKurs.Text)

                            clsAktie.SUCHNAME = txtSuchname.Text
                            clsAktie.TICKER2 = txtTicker2.Text

                            clsAktie.PROVIDER = "manuell"
                            clsAktie.Info = "manuell"

                            clsAktie.ERSATZ1 = "?"
                            clsAktie.ERSATZ2 = "?"

                            clsAktie.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)

                            lBoo_Ergebnis = True
                        End If
                    End If
                End If
            Else
                Call Agenten_Speak("falsches Datum", "Das Datum kann nicht in der Zukunft sein", True, True, AgentenSpeakIcons.Warning)
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurse_uebernehmen", ex, ex.Message, True, True, False)
        End Try

        Return lBoo_Ergebnis
    End Function

    ''' <summary>
    ''' Sets the link fields only when a stock is selected, a linked company is named and the date
    ''' is not in the future. Otherwise the object comes back as it was passed in.
    ''' </summary>
    Public Function Verknuepfungen_uebernehmen(ByVal LBoo_Art As Boolean, clsVerknuepfung As FIMANAktienVerknuepfungen) As FIMANAktienVerknuepfungen

        Dim lStr_Aktiename As String
        Dim lBoo_Ergebnis As Boolean = False

        Try
            If DtpVerknuepfungDatum.Value <= Now Then
                BitteWarten_Anzeigen(True)

                lStr_Aktiename = MStr_Aktiename_Kurse

                If lStr_Aktiename = "" Then
                    MsgBox("Bitte Aktienfirma auswählen!", MsgBoxStyle.Critical, "Problem")
                    txtClose.Focus()
                    lBoo_Ergebnis = False
                    Return clsVerknuepfung
                End If

                If lStr_Aktiename <> "" And TxtVerknuepfungAktie.Text <> "" Then

                    clsVerknuepfung.HAUPT_ISIN = txtISIN.Text
                    clsVerknuepfung.HAUPT_WKN = txtWKN.Text
                    clsVerknuepfung.HAUPT_NAME = TxtAktie.Text.Trim
                    clsVerknuepfung.HAUPT_TICKER = txtTicker.Text

                    clsVerknuepfung.TOCHTER_ISIN = LbLVerknuepfungISIN.Text
                    clsVerknuepfung.TOCHTER_WKN = LbLVerknuepfungWKN.Text
                    clsVerknuepfung.TOCHTER_NAME = TxtVerknuepfungAktie.Text
                    clsVerknuepfung.TOCHTER_TICKER = LbLVerknuepfungTicker.Text

                    clsVerknuepfung.Bemerkungen = TxtVerknuepfungBemerkung.Text
                    clsVerknuepfung.Datum = DtpVerknuepfungDatum.Value
                    clsVerknuepfung.UID = LbLVerknuepfungUID.Text

                    lBoo_Ergebnis = True
                Else
                    Call Agenten_Speak("fehlende Angaben", "Ein Unternehmen zur Verküpfung wird benötigt", True, True, AgentenSpeakIcons.Warning)
                End If


            Else
                Call Agenten_Speak("falsches Datum", "Das Datum kann nicht in der Zukunft sein", True, True, AgentenSpeakIcons.Warning)
            End If


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Verküpfungen_uebernehmen", ex, ex.Message, True, True, False)
        End Try

        Return clsVerknuepfung
    End Function

    Public Sub VerknuepfungsInfos_anzeigen(ByVal Anzeige As Boolean)
        LbLVerknuepfungISIN.Visible = Anzeige
        LbLVerknuepfungTicker.Visible = Anzeige
        LbLVerknuepfungUID.Visible = Anzeige
        LbLVerknuepfungWKN.Visible = Anzeige
    End Sub

    ''' <summary>
    ''' Sets the dividend fields only when a stock is selected and an amount is entered. Otherwise
    ''' the object comes back unchanged. Month and year go through ConvertToInteger.
    ''' </summary>
    Public Function Dividende_uebernehmen(ByVal LBoo_Art As Boolean, ByVal clsDividende As FIMANAktienDividende) As FIMANAktienDividende
        Dim lStr_Aktiename As String
        Dim lBoo_Ergebnis As Boolean = False

        Try
            If dtpDatumDividende.Value <= Now Then
                BitteWarten_Anzeigen(True)

                lStr_Aktiename = MStr_Aktiename_Kurse

                If lStr_Aktiename = "" Then
                    MsgBox("Bitte Aktienfirma auswählen!", MsgBoxStyle.Critical, "Problem")
                    txtClose.Focus()
                    lBoo_Ergebnis = False
                    Return clsDividende
                End If

                If lStr_Aktiename <> "" And TxtDividendeBetrag.Text <> "" Then

                    clsDividende.AktienFirma = MStr_Aktiename_Kurse


                    If TxtDividendeBetrag.Text = "" Then
                        TxtDividendeBetrag.Text = "0"
                    End If

                    clsDividende.Dividende = ConvertToDouble(TxtDividendeBetrag.Text)
                    clsDividende.Datum = dtpDatumDividende.Value
                    clsDividende.DatumEintrag = Now
                    clsDividende.Monat = ConvertToInteger(TxtDividendeMonat.Text)
                    clsDividende.Jahr = ConvertToInteger(TxtDividendeJahr.Text)
                    clsDividende.Waehrung = CboDividendeWaehrung.Text
                    clsDividende.WKN = txtWKN.Text
                    clsDividende.ISIN = txtISIN.Text
                    clsDividende.TICKER = txtTicker.Text
                    clsDividende.PROVIDER = TxtDividendeProvider.Text
                    ' An empty provider is stored as "manuell".
                    If clsDividende.PROVIDER = "" Then
                        clsDividende.PROVIDER = "manuell"
                    End If
                    clsDividende.Info = "manuell"
                    clsDividende.Link = TxtDividendeLink.Text
                    clsDividende.UID = LblDividendeUID.Text

                    lBoo_Ergebnis = True
                Else
                    Call Agenten_Speak("fehlende Angaben", "Ein Unternehmen mit Dividende wird benötigt", True, True, AgentenSpeakIcons.Warning)
                End If


            Else
                Call Agenten_Speak("falsches Datum", "Das Datum kann nicht in der Zukunft sein", True, True, AgentenSpeakIcons.Warning)
            End If


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dividende_uebernehmen", ex, ex.Message, True, True, False)
        End Try

        Return clsDividende
    End Function


End Class
