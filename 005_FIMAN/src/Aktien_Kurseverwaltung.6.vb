Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports System.Windows.Forms.DataVisualization.Charting
Imports CalendarLibrary
Imports WelbeMex
Imports ObteNix
Imports DDBACSWIFT
Imports Microsoft.VisualBasic.Logging

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form fields into the passed record and returns it. Each text goes through
    ''' LaengePruefung with its column width, and empty identifiers get fallbacks in a fixed order.
    ''' </summary>
    Public Function AktienStamm_uebernehmen(AktienName As FIMANAktienName) As FIMANAktienName

        If Not IsNumeric(lblAktienNummer.Text) Then
            AktienName.NR = 0
        Else
            AktienName.NR = HelperModul.ConvertToInteger(lblAktienNummer.Text)
        End If

        AktienName.AKTIE = Help.LaengePruefung(TxtAktie.Text.Trim, 250)
        AktienName.UID = Help.LaengePruefung(txtUID.Text, 50)
        AktienName.LOGO = rtbLogo.Rtf
        AktienName.NAME2 = Help.LaengePruefung(AktienName.AKTIE, 20)
        AktienName.INFO = Help.LaengePruefung(txtInfo.Text, 40)
        AktienName.WWW = Help.LaengePruefung(TxtHomepage.Text, 255)
        ' The WKN text is kept here before trimming. The ticker fallback below uses this raw text,
        ' not the WKN after its own fallback. If both the ticker and WKN boxes are empty, TICKER
        ' therefore stays empty.
        Dim LStr_WKN_old As String
        LStr_WKN_old = Help.LaengePruefung(txtWKN.Text, 20)
        AktienName.WKN = Helper.Trim(Help.LaengePruefung(txtWKN.Text, 20))
        ' WKN must be resolved before ISIN, because the ISIN fallback reads it. An empty WKN
        ' becomes the security name, so ISIN can end up holding the name too.
        If AktienName.WKN = "" Then AktienName.WKN = AktienName.AKTIE
        AktienName.KennungWikipedia = Helper.Trim(Help.LaengePruefung(TxtKennungWikipedia.Text, 100))
        If AktienName.KennungWikipedia = "" Then AktienName.KennungWikipedia = AktienName.AKTIE
        AktienName.ISIN = Help.LaengePruefung(txtISIN.Text, 30)
        If AktienName.ISIN = "" Then AktienName.ISIN = Helper.Trim(AktienName.WKN)
        AktienName.TICKER = Help.LaengePruefung(txtTicker.Text, 20)
        If AktienName.TICKER = "" Then AktienName.TICKER = LStr_WKN_old
        Dim LStr_Datum_Aktuell As String
        LStr_Datum_Aktuell = LblDatumAktuell.Text
        ' Rewrites the label on the form itself, so the date shown is normalized as a side effect.
        LblDatumAktuell.Text = HelperModul.Datum_Check(LStr_Datum_Aktuell, 2, True)

        ' An empty price is written back to the form as "0" and its currency is cleared, so the
        ' conversion below reads 0.
        If LblKursAktuell.Text = "" Then
            LblKursAktuell.Text = "0"
            LblKursAktuellWaehrung.Text = ""
        End If
        If MInt_Aktien_Art <> 8 Then
            AktienName.KURSWERT = HelperModul.ConvertToDouble(LblKursAktuell.Text)
            AktienName.MAX52 = HelperModul.ConvertToDouble(lblHoch52.Text)
            AktienName.MIN52 = HelperModul.ConvertToDouble(lblTief52.Text)
        Else
            AktienName.KURSWERT = HelperModul.ConvertToDouble(LblKursAktuell.Text)
            AktienName.MAX52 = HelperModul.ConvertToDouble(lblHoch52.Text)
            AktienName.MIN52 = HelperModul.ConvertToDouble(lblTief52.Text)
        End If

        AktienName.AKTIENART = cboArt.SelectedIndex
        ' A non-numeric or zero split factor is reset to "1" in the text box. The form then shows
        ' the same value that is stored.
        If Not IsNumeric(txtSplittingfaktor.Text) Then txtSplittingfaktor.Text = "1"
        If HelperModul.ConvertToDouble(txtSplittingfaktor.Text) = 0 Then txtSplittingfaktor.Text = "1"

        If Not IsNumeric(txtSplittingfaktor.Text) Then
            AktienName.SPLITTINGFAKTOR = 1
        Else
            AktienName.SPLITTINGFAKTOR = HelperModul.ConvertToDouble(txtSplittingfaktor.Text)
        End If
        AktienName.TICKER2 = Help.LaengePruefung(txtTicker2.Text, 20)
        If AktienName.TICKER2 = "" Then AktienName.TICKER2 = Help.LaengePruefung(AktienName.AKTIE, 250)
        AktienName.SUCHNAME = Help.LaengePruefung(txtSuchname.Text, 20)
        If AktienName.SUCHNAME = "" Then AktienName.SUCHNAME = Help.LaengePruefung(AktienName.AKTIE, 250)
        ' The currency is limited to 3 characters and defaults to EUR when empty.
        AktienName.WAEHRUNG = Help.LaengePruefung(CboWaehrungStammdaten.Text, 3)
        If AktienName.WAEHRUNG = "" Then AktienName.WAEHRUNG = "EUR"
        AktienName.SEGMENT = Help.LaengePruefung(cboSegment.Text, 20)
        ' All three segments fall back to Segment_Standard independently.
        If AktienName.SEGMENT = "" Then AktienName.SEGMENT = Segment_Standard()
        AktienName.SEGMENT2 = Help.LaengePruefung(cboSegment2.Text, 20)
        If AktienName.SEGMENT2 = "" Then AktienName.SEGMENT2 = Segment_Standard()
        AktienName.SEGMENT3 = Help.LaengePruefung(cboSegment3.Text, 20)
        If AktienName.SEGMENT3 = "" Then AktienName.SEGMENT3 = Segment_Standard()
        AktienName.BRANCHE = Help.LaengePruefung(cboBranche.Text, 20)
        If AktienName.BRANCHE = "" Then AktienName.BRANCHE = "unbekannt"
        AktienName.LOESCHSCHUTZ = ChkLoeschschutzKurseNachrichten.Checked
        AktienName.Favorit = ChkFavorit.Checked
        ' The dividend is only assigned when the box has text. An empty box keeps whatever value
        ' the passed-in record already held.
        If TxtDividende.Text <> "" Then AktienName.DIVIDENDE = Help.LaengePruefung(TxtDividende.Text, 15)

        ' The dividend date is always cleared, whatever the record held before.
        AktienName.DIVIDENDE_DATUM = Nothing
        AktienName.ZUSCHL_KAUF = Help.LaengePruefung(TxtAusgabeaufschlag.Text, 20)
        AktienName.ZUSCHL_VERW = Help.LaengePruefung(TxtVermGebuehren.Text, 20)
        AktienName.UMSATZTEXT = Help.LaengePruefung(TxtLetzteMeldung.Text, 100)
        AktienName.GEWINN = TxtGewinn.Text
        AktienName.CASHFLOW = TxtCashflow.Text
        AktienName.STAMMKAPITAL = TxtStammkapital.Text
        AktienName.STREUBESITZ = TxtStreubesitz.Text
        AktienName.SPEKULATION = HelperModul.LeftS(CboSpekulation.Text, 30)
        ' These fields are always overwritten with empty strings, so values read from the database
        ' are not carried through a save.
        AktienName.WKNBASIS = ""
        AktienName.INVENTARWERT = ""
        AktienName.EMISSIONSJAHR = TxtEmissionsjahr.Text
        AktienName.EMISSIONSPREIS = ""
        AktienName.EMISSIONSTAG = ""
        AktienName.EMISSIONSKAPITAL = ""
        AktienName.USKUERZEL = ""
        AktienName.BOERSENSTART = ""
        AktienName.LETZTERHANDELSTAG = ""
        AktienName.NETTOKONZERNUMSATZ = TxtNettoKonzernumsatz.Text
        AktienName.BUCHWERT = TxtBuchwert.Text
        AktienName.MARKTKAPITALISIERUNG = TxtMarktkapitalisierung.Text
        AktienName.BOERSENWERT = TxtBoersenwert.Text
        AktienName.NEUEMISSION = ""
        AktienName.ANMERKUNGEN = RtbAnmerkungen.Rtf
        AktienName.HVLAST = TxtLetzteHV.Text
        AktienName.HVNEXT = TxtNaechsteHV.Text
        AktienName.AUSGABEAUFSCHLAG = TxtAusgabeaufschlag.Text

        ' The VT_ fields are always reset, with VT_LAENGE fixed at 3.
        AktienName.VT_SENDER = ""
        AktienName.VT_SEITE = 0
        AktienName.VT_UNTERSEITE = 0
        AktienName.VT_ZEILE = 0
        AktienName.VT_SPALTE = 0
        AktienName.VT_LAENGE = 3
        AktienName.VT_UHRZEIT = ""
        AktienName.VT_UHRZEIT_ENDE = ""
        AktienName.VT_RESERVE1 = ""
        AktienName.VT_KONTROLL_TEXT = ""
        AktienName.VT_UHRZEIT_DB_BEGINN = ""
        AktienName.VT_UHRZEIT_DB_ENDE = ""
        AktienName.AKTIENTYP = ""
        AktienName.IntradayConsorsbank = TxtIntradayConsorsbank.Text
        AktienName.IntradayYahoo = txtIntradayYahoo.Text

        Return AktienName
    End Function

    ''' <summary>
    ''' Asks first and only then checks the selection. With no note selected, the question is still
    ''' shown and nothing is deleted.
    ''' </summary>
    Public Sub Notizen_loeschen()
        Dim LInt_Frage As Integer
        LInt_Frage = MsgBox("Wollen Sie diesen Notiz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        ' 6 is the Yes result of MsgBox.
        If LInt_Frage = 6 Then
            If LbNotizen.SelectedIndex < 0 Then Exit Sub
            Dim LGT_item As ListBoxItem
            LGT_item = LbNotizen.Items(LbNotizen.SelectedIndex)
            FIMANAktienInfo.Delete(CInt(LGT_item.ItemID), GSQLServer, GMandant)
            Notizen_neu()
            Dim LGT_Aktie As FIMANAktienName
            ' If the stored record has a name, the info list is reloaded without a filter.
            ' Otherwise it is filtered by the text of the stock list.
            LGT_Aktie = Aktie_auslesen(GSQLServer)
            'neu erzeugte Aktie ?
            If LGT_Aktie.AKTIE IsNot Nothing Then
                Liste_füllen_AKTIENINFO(GSQLServer)
            Else
                Dim LStr_Aktie As String
                LStr_Aktie = LbAktienliste.Text
                Liste_füllen_AKTIENINFO(GSQLServer, LStr_Aktie)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clears the note fields and resets the change flag, so no unsaved change is pending
    ''' afterwards.
    ''' </summary>
    Public Sub Notizen_neu()
        RtbNotizenBemerkungen.Text = ""
        Text8.Text = ""

        RTF_zurücksetzen()
        RtbNotizenBemerkungen.Focus()

        MBoo_Änderung_Info = False

    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)
        Stammdaten_hinzufuegen()
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        Stammdaten_aendern()
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs)
        Stammdaten_loeschen()
    End Sub

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs)
        Stammdaten_neu()

    End Sub

    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs)
        Kurse_Add()
    End Sub

    Private Sub ToolStripButton10_Click(sender As System.Object, e As System.EventArgs)
        Kurse_Change()
    End Sub

    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs)
        Kurse_Delete()
    End Sub

    Private Sub ToolStripButton12_Click(sender As System.Object, e As System.EventArgs)
        Kurse_New()

    End Sub

    Private Sub ToolStripButton17_Click(sender As System.Object, e As System.EventArgs)
        Notizen_neu()

    End Sub

    ''' <summary>
    ''' True marks a new record. On failure the form is left filled so the entry is not lost.
    ''' </summary>
    Public Sub KGV_Add()
        AktienKGV_uebernehmen(True)

        If AktienKGV_schreiben(GSQLServer) Then
            KGV_New()
            Liste_füllen_KGV(GSQLServer, MStr_Aktiename_Kurse, txtWKN.Text, txtISIN.Text, txtTicker.Text)
        Else
            Meldung_UebernameNichtMoeglich("KGV")
        End If
    End Sub
    Private Sub ToolStripButton18_Click(sender As System.Object, e As System.EventArgs)
        KGV_Add()

    End Sub

    Private Sub ToolStripButton19_Click(sender As System.Object, e As System.EventArgs)
        KGV_Change()

    End Sub
    Private Sub ToolStripButton20_Click(sender As System.Object, e As System.EventArgs)
        KGV_Delete()
    End Sub

    Public Sub KGV_New()
        txtKGVZeitraum.Text = ""
        txtKGVDatum.Text = ""
        txtKGV_KGV.Text = ""
        txtKGV_KCV.Text = ""
        txtKGVDividendenRendite.Text = ""
        txtKGVGewinnWachstum.Text = ""
        txtKGVDividendeJahr.Text = ""
        txtKGVInfos.Text = ""
        txtKGVMarktkapital.Text = ""
        txtKGVUmsatz.Text = ""
        txtKGVUmsatzwachstum.Text = ""
        txtKGVInfos.Text = ""
        cboWaehrungKGV.Text = "EUR"

    End Sub
    Public Sub KGV_Change()

        If LvKGV.SelectedItems.Count > 0 Then
            AktienKGV_uebernehmen(False)

            BitteWarten_Anzeigen(True)
            MBoo_Suchbegriff_aendern = False
            ' NR is set after AktienKGV_uebernehmen, so the update always targets the row selected
            ' in the list view.
            GT_AktienKGV_Daten.NR = Get_Tag(LvKGV)

            If AktienKGV_aendern(GSQLServer) Then
                KGV_New()
                Liste_füllen_KGV(GSQLServer, MStr_Aktiename_Kurse, txtWKN.Text, txtISIN.Text, txtTicker.Text)
            Else
                Meldung_UebernameNichtMoeglich("KGV")
            End If

        End If

    End Sub
    Public Sub KGV_Delete()

        Dim LInt_Frage As Integer
        LInt_Frage = MsgBox("Wollen Sie diesen KGV wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        If LInt_Frage = 6 Then
            If LvKGV.SelectedItems.Count > 0 Then
                Dim LInt_ID As Long
                LInt_ID = Get_Tag(LvKGV)

                ' Str puts a leading space before positive numbers, for example Str(42) gives "
                ' 42". Trim removes it before the ID is appended.
                Datenbank_Befehl("Delete From AKTIEN_KGV WHERE NR = " & Trim(Str(LInt_ID)), GSQLServer, GMandant)
                KGV_New()
                Liste_füllen_KGV(GSQLServer, MStr_Aktiename_Kurse, txtWKN.Text, txtISIN.Text, txtTicker.Text)
            End If
        End If
    End Sub

    Public Sub Notizen_aendern()

        AktienNotizen_uebernehmen(False)

        If AktienNotizen_aendern(GSQLServer) Then

            Notizen_neu()
            Dim LGT_Aktie As FIMANAktienName
            LGT_Aktie = Aktie_auslesen(GSQLServer)
            'neu erzeugte Aktie ?
            If LGT_Aktie.AKTIE IsNot Nothing Then
                Liste_füllen_AKTIENINFO(GSQLServer)
            Else
                Dim LStr_Aktie As String
                LStr_Aktie = LbAktienliste.Text
                Liste_füllen_AKTIENINFO(GSQLServer, LStr_Aktie)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Errors are reported through Fehler.Anzeige and not passed to the caller.
    ''' </summary>
    Public Sub Notizen_hinzufuegen()
        Try
            AktienNotizen_uebernehmen(True)
            If AktienNotizen_schreiben(GSQLServer) Then
                Notizen_neu()
                Dim LGT_Aktie As FIMANAktienName
                LGT_Aktie = Aktie_auslesen(GSQLServer)
                'neu erzeugte Aktie ?
                If LGT_Aktie.AKTIE IsNot Nothing Then
                    Liste_füllen_AKTIENINFO(GSQLServer)
                Else
                    Dim LStr_Aktie As String
                    LStr_Aktie = LbAktienliste.Text
                    Liste_füllen_AKTIENINFO(GSQLServer, LStr_Aktie)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kursverwaltung:Notizen_hinzufuegen", ex, ex.Message, True)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes prices and news in a date range for every security whose LOESCHSCHUTZ is False.
    ''' Protected securities are skipped entirely.
    ''' </summary>
    Private Sub KurszeitRaum_für_alle_loeschen(LSQLServer As SQLDatenbank)
        Dim LGT_OaLong As Double
        Dim LGT_OaShort As Double
        'Startdatum
        Dim LGT_Beschreibung_Text As String = "Bitte geben Sie das Start- und Enddatum ein:"
        DatumsAbfrageVonBis.Beschreibung = LGT_Beschreibung_Text
        DatumsAbfrageVonBis.DatumVon = Now
        DatumsAbfrageVonBis.DatumBis = Now
        DatumsAbfrageVonBis.TextAnzeige()
        DatumsAbfrageVonBis.ShowDialog()
        If DatumsAbfrageVonBis.AbfrageOk Then
            Dim LGT_Datum_Aktuell1 As Date
            LGT_Datum_Aktuell1 = CType(DatumsAbfrageVonBis.DatumVon, Date)
            ' .Date drops the time of day, so both bounds are whole day numbers after ToOADate.
            LGT_Datum_Aktuell1 = LGT_Datum_Aktuell1.Date
            LGT_OaLong = LGT_Datum_Aktuell1.ToOADate
            LGT_Datum_Aktuell1 = CType(DatumsAbfrageVonBis.DatumBis, Date)
            LGT_Datum_Aktuell1 = LGT_Datum_Aktuell1.Date
            LGT_OaShort = LGT_Datum_Aktuell1.ToOADate

            Dim LInt_Frage3 As Integer
            'löschen

            Dim LGT_Liste As List(Of FIMANAktienName)
            Dim LGT_AktiePosition As FIMANAktienName
            Try
                LInt_Frage3 = MsgBox("Möchten Sie wirklich ALLE Kurse für alle Werte (Aktien, Fonds, Indizes, etc.) für den Zeitraum " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy") & " löschen ? Dies kann mehrere Stunden dauern.", MsgBoxStyle.YesNo, "Langen Kurszeitraum löschen ?")
                If LInt_Frage3 = 6 Then

                    BitteWarten_Anzeigen(True)
                    Info_Zeile("INFO", "Ein langer Zeitraum wird gelöscht. Bitte Geduld.")
                    LGT_Liste = FIMANAktienName.ReadListe("", LSQLServer, GMandant)
                    If LGT_Liste.Count > 0 Then
                        'Abbrechenbutton anzeigen'
                        BtnStop.Visible = True
                        ' The flag is reset before the loop. Once it becomes True, the remaining
                        ' entries are skipped but the loop still runs to its end.
                        MBoo_Stop = False
                        For Each LGT_AktiePosition In LGT_Liste
                            If MBoo_Stop = False Then
                                If LGT_AktiePosition.LOESCHSCHUTZ = False Then

                                    ' Prices are deleted separately by WKN, ISIN and ticker. A
                                    ' failure on one is logged and the others still run.
                                    If FIMANAktienKurs.DeleteWKN(LGT_OaLong, LGT_OaShort, LGT_AktiePosition.WKN, LSQLServer, GMandant) Then
                                        Info_Zeile("INFO", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/WKN:" & LGT_AktiePosition.WKN & " war erfolgreich. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    Else
                                        Info_Zeile("ERROR", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/WKN:" & LGT_AktiePosition.WKN & " ist fehlgeschlagen. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    End If
                                    If FIMANAktienKurs.DeleteISIN(LGT_OaLong, LGT_OaShort, LGT_AktiePosition.ISIN, LSQLServer, GMandant) Then
                                        Info_Zeile("INFO", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/ISIN:" & LGT_AktiePosition.ISIN & " war erfolgreich. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    Else
                                        Info_Zeile("ERROR", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/ISIN:" & LGT_AktiePosition.ISIN & " ist fehlgeschlagen. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    End If
                                    If FIMANAktienKurs.DeleteKuerzel(LGT_OaLong, LGT_OaShort, LGT_AktiePosition.TICKER, LSQLServer, GMandant) Then
                                        Info_Zeile("INFO", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/KÜRZEL:" & LGT_AktiePosition.TICKER & " war erfolgreich. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    Else
                                        Info_Zeile("ERROR", "Löschvorgang ist für " & LGT_AktiePosition.AKTIE & "/KÜRZEL:" & LGT_AktiePosition.TICKER & " ist fehlgeschlagen. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))

                                    End If

                                    '################################################
                                    'News
                                    If FIMANNews.DeleteWKN(LGT_OaLong, LGT_OaShort, LGT_AktiePosition.WKN, LSQLServer, GMandant) Then
                                        Info_Zeile("INFO", "Löschvorgang ist für News " & LGT_AktiePosition.AKTIE & "/WKN:" & LGT_AktiePosition.WKN & " war erfolgreich. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    Else
                                        Info_Zeile("ERROR", "Löschvorgang ist für News " & LGT_AktiePosition.AKTIE & "/WKN:" & LGT_AktiePosition.WKN & " ist fehlgeschlagen. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    End If
                                    If FIMANNews.DeleteISIN(LGT_OaLong, LGT_OaShort, LGT_AktiePosition.ISIN, LSQLServer, GMandant) Then
                                        Info_Zeile("INFO", "Löschvorgang ist für News " & LGT_AktiePosition.AKTIE & "/ISIN:" & LGT_AktiePosition.ISIN & " war erfolgreich. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    Else
                                        Info_Zeile("ERROR", "Löschvorgang ist für News " & LGT_AktiePosition.AKTIE & "/ISIN:" & LGT_AktiePosition.ISIN & " ist fehlgeschlagen. Zeitraum: " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy"))
                                    End If
                                End If
                            End If
                        Next
                        MBoo_Aktie_suchen = False

                        auflisten(LSQLServer)

                    End If
                    ' Runs for an empty list as well, so the stop button and wait indicator are
                    ' always reset after the question is answered Yes.
                    BtnStop.Visible = False
                    BitteWarten_Anzeigen(False)
                    Info_Zeile("INFO", "Löschvorgang ist beendet ...")
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KurszeitRaum_für_alle_loeschen", ex, ex.Message, True)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Rescales stored prices of the current security by an entered factor. Unlike the mass delete,
    ''' the dates here keep their time of day.
    ''' </summary>
    Private Sub Split_anpassen(LSQLServer As SQLDatenbank)
        Dim LGT_OaLong As Double
        Dim LGT_OaShort As Double
        Dim LGT_Beschreibung_Text As String = "Bitte geben Sie das Start- und Enddatum ein:"
        DatumsAbfrageVonBis.Beschreibung = LGT_Beschreibung_Text
        DatumsAbfrageVonBis.DatumVon = Now
        DatumsAbfrageVonBis.DatumBis = Now
        DatumsAbfrageVonBis.TextAnzeige()
        DatumsAbfrageVonBis.ShowDialog()

        If DatumsAbfrageVonBis.AbfrageOk Then
            LGT_OaLong = CType(DatumsAbfrageVonBis.DatumVon, Date).ToOADate
            LGT_OaShort = CType(DatumsAbfrageVonBis.DatumBis, Date).ToOADate
            Dim LInt_Frage3 As Integer

            LInt_Frage3 = MsgBox("Sollen die Kurse von " & Format(Date.FromOADate(LGT_OaLong), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(LGT_OaShort), "dd.MM.yyyy") & " geändert werden ?", MsgBoxStyle.YesNo, "Aktiensplit anpassen")
            Dim LGT_Aktie As FIMANAktienName
            ' The factor is asked for even when the previous question was answered No. Nothing
            ' changes unless input was accepted and the answer was Yes.
            FIBU_Modul.Menge_Eingeben("Faktor eingeben")
            Dim LDbl_faktor As Double
            LDbl_faktor = Eingabe.MENGE

            If Not GBoo_keine_Übernahme Then
                If LInt_Frage3 = 6 Then
                    BitteWarten_Anzeigen(True)
                    buttons_setzen(False)
                    LGT_Aktie = New FIMANAktienName
                    LGT_Aktie = Aktienname_readAktie(MStr_Aktiename_Kurse, GSQLServer)
                    If LGT_Aktie IsNot Nothing Then
                        Try
                            Dim LGT_Kurse As New FIMANAktienKurs
                            If LGT_Kurse.ChangeSplittingfaktor(LDbl_faktor, LGT_OaLong, LGT_OaShort, MStr_Aktiename_Kurse, Str(LGT_Aktie.NR), LSQLServer, GMandant) Then
                                Info_Zeile("INFO", "Der Splittingfaktor wurde angepaßt")
                            End If
                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Split_anpassen", ex, ex.Message, True)
                        End Try
                    End If
                    MBoo_Aktie_suchen = False

                    auflisten(LSQLServer)
                End If
            End If

        End If

        ' Re-enables the stock list and hides the wait indicator on every path, including a
        ' cancelled date dialog.
        buttons_setzen(True)
        BitteWarten_Anzeigen(False)
    End Sub

    ''' <summary>
    ''' Only the stock list is enabled or disabled here.
    ''' </summary>
    Sub buttons_setzen(ByVal LBoo_Wert As Boolean)

        LbAktienliste.Enabled = LBoo_Wert

    End Sub
    ''' <summary>
    ''' Reads a fixed-width file. Columns 1-40 hold the identifier, 41-80 the segment and 81-120 the
    ''' split factor, and each matching security's master record is updated.
    ''' </summary>
    Private Sub Marktsegment_importieren(LSQLServer As SQLDatenbank)

        Fenster_ausschalten()

        Dim LInt_Frage As Integer
        Dim LStr_Kennnummer As String
        Dim LStr_Segment As String
        Dim LDbl_Splittingfaktor As Double
        Dim LStr_Dateiname As String
        LStr_Dateiname = GMandant.Datenpfad & GHomepage.MarktSegmentDatei
        Dim LStr_TextZeile As String = ""
        LInt_Frage = MsgBox("Sollen Marktsegment und Splittingfaktoren von der Datei " & LStr_Dateiname & " importiert werden ? Der Vorgang kann einige Minuten dauern.", MsgBoxStyle.YesNo, "Marktsegment/Splittingfaktor-Import")
        If LInt_Frage = 6 Then
            BitteWarten_Anzeigen(True)
            Dim LInt_Kanal As Integer

            LInt_Kanal = FreeFile()
            FileClose(LInt_Kanal)
            FileOpen(LInt_Kanal, LStr_Dateiname, OpenMode.Input, OpenAccess.Read)
            Try
                Dim LInt_Zeile As Double
                Do While Not EOF(LInt_Kanal)
                    LStr_TextZeile = LineInput(LInt_Kanal)
                    LInt_Zeile = LInt_Zeile + 1
                    LStr_Kennnummer = Trim(Mid(LStr_TextZeile, 1, 40))
                    LStr_Segment = Trim(Mid(LStr_TextZeile, 41, 40))
                    ' Val reads only a leading number with a dot as the decimal sign: "2" gives 2,
                    ' "2,5" gives 2 and a blank field gives 0. Unlike on the form, a 0 factor is
                    ' stored as read.
                    LDbl_Splittingfaktor = Val(Mid(LStr_TextZeile, 81, 40))
                    Dim LGT_Aktie As New FIMANAktienName
                    ' Lines whose identifier matches no security are skipped without a message.
                    LGT_Aktie = Aktienname_readKENNNR(Trim(LStr_Kennnummer), GSQLServer)
                    If LGT_Aktie IsNot Nothing Then

                        ' An empty segment becomes "unbekannt" here, not Segment_Standard as on the
                        ' form.
                        If LStr_Segment = "" Then LStr_Segment = "unbekannt"
                        LGT_Aktie.SEGMENT = LStr_Segment
                        LGT_Aktie.SPLITTINGFAKTOR = LDbl_Splittingfaktor

                        ' A failed update shows a message and the import continues with the next line.
                        If AktienStamm_aendern(LGT_Aktie, LSQLServer) Then

                        Else
                            Agenten_Speak("Fehler bei Änderung", "Ein Fehler ist bei der Änderung des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True)
                        End If
                    End If
                Loop
            Finally
                FileClose(LInt_Kanal)
            End Try
            Agenten_Speak("Import der Marktsegmente", "Die Datei " & LStr_Dateiname & " wurde importiert.", True, True)
        End If
        BitteWarten_Anzeigen(False)
    End Sub


End Class
