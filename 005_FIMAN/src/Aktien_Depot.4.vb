Option Explicit On

Imports FIMANFassade
Imports FIMANHelper
Imports FIMANKonstante
Imports FIMAN_PrintListViewVB
Imports ObteNix
Imports WelbeMex
Imports FIMAN_Bankleitzahlen
Imports System.Runtime.InteropServices

Partial Public Class Aktien_Depot
    Inherits System.Windows.Forms.Form

    Public Sub DepotWert_anzeigen(LInt_Nr As Integer)
        '-----------------------------------------------------------
        '   Parameter [I/O]:  [ LInt_Nr As Integer   by value ]
        '-----------------------------------------------------------

        '#*--- Suchen und einlesen der Aktiendatei  
        Dim zAktiendaten_Read As New FIMANAktienDepot
        ' Passed as the third argument to Read. The sale path passes the displayed split factor in
        ' that position.
        Dim LInt_Anzahl_Aktien As Double = 1

        Dim LBoo_Suchergebnis As Boolean
        LBoo_Suchergebnis = zAktiendaten_Read.Read(LInt_Nr, FIMANDatenbank.GSQLServer, LInt_Anzahl_Aktien, Help.Waehrung_Nr, FIMANMandant.GMandant)

        '.....bei erfolgreicher Suche werden die vorhandenen Daten angezeigt
        If LBoo_Suchergebnis = True Then

            Tabelle_darstellen(True, True, True)

            'Aktienname
            TxtGesellschaft.Text = zAktiendaten_Read.Aktienfirma

            AktieWKN.Text = zAktiendaten_Read.WKN
            AktieISIN.Text = zAktiendaten_Read.ISIN
            AktieKUERZEL.Text = zAktiendaten_Read.Kuerzel

            txtBank.Text = zAktiendaten_Read.Vermittler

            ' Prices are shown with four decimals. Fee fields below use two.
            txtKaufkurs.Text = Helper.Zahlformat(zAktiendaten_Read.Ausgabekurs, ZAHLFORMAT_ART.ZAHL, False, False, 4)
            txtAktuellerKurs.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute, ZAHLFORMAT_ART.ZAHL, False, False, 4)
            txtGesternKurs.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertGestern, ZAHLFORMAT_ART.ZAHL, False, False, 4)


            ' Dates are held as OLE Automation doubles and converted here for the pickers.
            DTPickerKaufdatum.Value = Date.FromOADate(zAktiendaten_Read.Kaufdatum)
            txtAnzahl.Text = Helper.Zahlformat(zAktiendaten_Read.Anzahl, ZAHLFORMAT_ART.ZAHL, False, False, 4)
            DTPickerHeute.Value = Date.FromOADate(zAktiendaten_Read.KursdatumHeute)
            DTPickerGestern.Value = Date.FromOADate(zAktiendaten_Read.KursdatumGestern)


            txtPauschalGebuehr.Text = Helper.Zahlformat(zAktiendaten_Read.EK_PAUSCH, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            txtProvision.Text = Helper.Zahlformat(zAktiendaten_Read.EK_PROZENT, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            txtClearing.Text = Helper.Zahlformat(zAktiendaten_Read.EK_CLEARING, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            txtCourtage.Text = Helper.Zahlformat(zAktiendaten_Read.EK_COURTAGE, ZAHLFORMAT_ART.ZAHL, True, False, 2)

            Text19.Text = Helper.Zahlformat(zAktiendaten_Read.VK_PAUSCH, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            Text110.Text = Helper.Zahlformat(zAktiendaten_Read.VK_PROZENT, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            Text111.Text = Helper.Zahlformat(zAktiendaten_Read.VK_CLEARING, ZAHLFORMAT_ART.ZAHL, True, False, 2)
            Text112.Text = Helper.Zahlformat(zAktiendaten_Read.VK_COURTAGE, ZAHLFORMAT_ART.ZAHL, True, False, 2)

            txtVerkaufsziel.Text = Helper.Zahlformat(zAktiendaten_Read.VK_ZIEL, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            txtStopLimit.Text = Helper.Zahlformat(zAktiendaten_Read.STOOP_LIMIT, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            txtKaufLimit.Text = Helper.Zahlformat(zAktiendaten_Read.EK_LIMIT, ZAHLFORMAT_ART.ZAHL, True, False, 4)


            Text2.Text = Helper.Zahlformat(zAktiendaten_Read.Verkaufspreis, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            ' DateDiff from now to the purchase date is negative for a past purchase (bought 400
            ' days ago gives -400), so only its absolute value is used below.
            Dim LInt_Tage As Long = DateDiff(DateInterval.Day, Now, Date.FromOADate(zAktiendaten_Read.Kaufdatum))

            ' Because of Math.Abs, a purchase date that lies the same number of days in the future
            ' also ticks this box.
            If Math.Abs(LInt_Tage) >= FIMANParameter.GDou_Tage_Spekulationsfrist Then
                chkSpekulationsfristUeberschritten.Checked = True
            Else
                chkSpekulationsfristUeberschritten.Checked = False
            End If

            chkBerechnungImDepotNichtAktivieren.Checked = zAktiendaten_Read.BERECHNEN_UNTERDRÜCKEN
            ' The stored values are used directly as indexes. They must lie within the combo's
            ' items, and -1 clears the selection.
            Combo4.SelectedIndex = zAktiendaten_Read.AKTIEN_ART
            Combo5.SelectedIndex = zAktiendaten_Read.DEPOT_NUMMER

            'Verkaufen
            chkWertIstVerkauft.Checked = zAktiendaten_Read.WertIstVerkauft


            '-----------------------------------------------------------


            Dim D1, D2, D3, D4, D5, D6, D7, D8, D9, D10 As Double


            D1 = zAktiendaten_Read.EK_PAUSCH
            ' Percentage buy fees are based on the purchase price. Example: 100 shares at 50 with
            ' 0.25 gives 12.5.
            D2 = zAktiendaten_Read.Anzahl * zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.EK_PROZENT / 100.0
            D3 = zAktiendaten_Read.EK_CLEARING
            D4 = zAktiendaten_Read.Anzahl * zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.EK_COURTAGE / 100.0

            D5 = zAktiendaten_Read.VK_PAUSCH
            ' Percentage sale fees are based on today's price, not the purchase price, because
            ' they are what a sale now would cost.
            D6 = zAktiendaten_Read.Anzahl * zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.VK_PROZENT / 100.0
            D7 = zAktiendaten_Read.VK_CLEARING
            D8 = zAktiendaten_Read.Anzahl * zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.VK_COURTAGE / 100.0

            D9 = D1 + D2 + D3 + D4 'Spesen Gesamt beim Kauf
            D10 = D5 + D6 + D7 + D8 'Spesen Gesamt beim Verkauf

            Dim Out_CV As Double      'Kosten des Kaufs einschließlich Spesen
            Dim Out_KK As Double      'Kurswert_Kaufkursaktueller zum heutigen Kurs
            Out_CV = zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl + D9
            ' Sale fees are subtracted, so this is the proceeds a sale today would bring.
            Out_KK = zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.Anzahl - D10

            Dim Out_1 As Double       'Wertentwicklung in Prozenten im Vergleich zum heutigen Kurs
            Dim Out_2 As Double       'Wertentwicklung in Prozenten seit dem Kauf einschließlich Spesen
            ' Without a purchase price Out_1 stays 0 rather than dividing by zero.
            If (zAktiendaten_Read.Ausgabekurs) <> 0 Then
                Out_1 = zAktiendaten_Read.KurswertHeute / zAktiendaten_Read.Ausgabekurs * 100 - 100
            End If
            ' Out_2 stays 0 when the total cost is 0.
            If (zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl + D9) <> 0 Then
                ' Net return with fees on both sides. Example: 100 shares bought at 50 with 20
                ' fees cost 5020; at 55 with 15 sale fees they are worth 5485; 5485 / 5020 * 100 -
                ' 100 is about 9.26.
                Out_2 = (zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.Anzahl - D10) / (zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl + D9) * 100 - 100
            End If


            '----------------------------------------------------------
            Label420.Text = Helper.Zahlformat(zAktiendaten_Read.Ausgabekurs, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label421.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute, ZAHLFORMAT_ART.ZAHL, True, False, 4)

            ' Change per share, without fees.
            Label422.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute - zAktiendaten_Read.Ausgabekurs, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label423.Text = Helper.Zahlformat(Out_1, ZAHLFORMAT_ART.ZAHL, True, False, 4)

            ' Purchase value before fees.
            Label424.Text = Helper.Zahlformat(zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label425.Text = Helper.Zahlformat(D9, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label426.Text = Helper.Zahlformat(zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl + D9, ZAHLFORMAT_ART.ZAHL, True, False, 4)

            Label427.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.Anzahl, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label428.Text = Helper.Zahlformat(D10, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            Label429.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.Anzahl - D10, ZAHLFORMAT_ART.ZAHL, True, False, 4)
            ' Net gain in money, the same as Out_KK - Out_CV.
            Label4210.Text = Helper.Zahlformat(zAktiendaten_Read.KurswertHeute * zAktiendaten_Read.Anzahl - D10 - (zAktiendaten_Read.Ausgabekurs * zAktiendaten_Read.Anzahl + D9), ZAHLFORMAT_ART.ZAHL, True, False, 4)

            Label4211.Text = Helper.Zahlformat(Out_2, ZAHLFORMAT_ART.ZAHL, True, False, 4)


            Label4212.Text = Helper.Zahlformat(zAktiendaten_Read.Anzahl, ZAHLFORMAT_ART.ZAHL, True, False, 4)

            ' Fixed day.month.year pattern, whatever the current culture.
            Label4213.Text = Format(Date.FromOADate(zAktiendaten_Read.Kaufdatum), "dd.MM.yyyy")

            '----------------------------------------------------------
            lbSplittingfaktor.Text = zAktiendaten_Read.Splittingfaktor.ToString
            '----------------------------------------------------------
            LInt_Tage = DateDiff(DateInterval.Day, Now, Date.FromOADate(zAktiendaten_Read.Kaufdatum))
            ' A zero cost base or a purchase dated today would divide by zero, so the annual
            ' return is left blank instead.
            If Out_CV <> 0 And LInt_Tage <> 0 Then
                ' Simple, not compounded, annualisation of the net return: the total return is
                ' scaled by 365 over the days held. Example: cost 1000 and net value 1100 after
                ' 730 days gives (1100/1000 - 1) * 100 * 365 / 730 = 5.
                Label4214.Text = Helper.Zahlformat((Out_KK / Out_CV - 1) * 100.0 * 365.0 / Math.Abs(LInt_Tage), ZAHLFORMAT_ART.ZAHL, False, False, 4)
            Else
                Label4214.Text = ""
            End If

            txtWaehrung.Text = zAktiendaten_Read.WAEHRUNG

            ' Both flags are set before SetMode is called.
            MBoo_AenderungsModus = True
            MBoo_HinzufuegenModus = True

            SetMode()
        Else

            ' When no record is found, only Tabelle_darstellen is called with all flags off. No
            ' field is written here.
            Tabelle_darstellen(False, False, False)

        End If

    End Sub

    Private Sub blvAktien_Click(sender As Object, e As EventArgs)
        DepotWert_anzeigen()
    End Sub
    Sub DepotWert_anzeigen()

        Try
            If LvAktien.SelectedItems.Count > 0 Then
                Dim LInt_Nr As Integer = Helper.Get_Tag(LvAktien)
                ' Only positive numbers from the row tag load a holding. Others are ignored
                ' silently.
                If LInt_Nr > 0 Then
                    DepotWert_anzeigen(LInt_Nr)
                End If
            End If

        Catch ex As System.Exception
            ' Any error while loading is reported under the name AKTIEN_Aendern.
            Fehler.Anzeige("ERROR", "AKTIEN_Aendern", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub cboGesellschaft_Click(sender As Object, e As EventArgs)
        AktienKennungen_anzeigen()
    End Sub

    Private Sub cboGesellschaft_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnVerkaufen_Click(sender As Object, e As EventArgs) Handles btnVerkaufen.Click

        ' Set before anything is checked, so the box stays ticked even when no row is selected or
        ' the read fails.
        chkWertIstVerkauft.Checked = True

        Dim LInt_Nr As Integer = Helper.Get_Tag(LvAktien)

        If LInt_Nr > 0 Then
            Dim zAktie As New FIMANAktienDepot

            zAktie.NR = LInt_Nr

            ' The third argument here is the split factor from lbSplittingfaktor, so a holding
            ' must have been shown by DepotWert_anzeigen first. CInt needs that label to hold a
            ' number.
            If zAktie.Read(LInt_Nr, FIMANDatenbank.GSQLServer, CInt(lbSplittingfaktor.Text), Help.Waehrung_Nr, FIMANMandant.GMandant) = True Then
                zAktie.WertIstVerkauft = True
                ' Stored as an OLE Automation date, the same form Kaufdatum is read back with
                ' FromOADate.
                zAktie.Verkaufsdatum = DateTimePicker1.Value.ToOADate
                ' Read with the German decimal comma, as the form's other amounts are.
                zAktie.Verkaufspreis = ConvertToDouble(Text2.Text)

                If zAktie.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    ' The form is reset first, then the list is rebuilt with the current sort, so
                    ' the sold holding is no longer shown as selected.
                    Depot_Neu()
                    Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung, False)
                Else
                    Agenten_Speak("Depotwert verkaufen", "Der Verkauf konnte nicht durchgeführt werden", True, True, AgentenSpeakIcons.Fehler)
                End If
            End If
        End If

    End Sub

    Private Sub Import()
        Dim LBoo_Ergebnis As Boolean = False
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim gewählt As Integer = MsgBox("Wollen Sie die Datei importieren und dabei das bestehende Depot ergänzen ?", MsgBoxStyle.YesNo, "Depotwert ergänzen")
            ' Answering No closes the dialog without importing anything.
            If (gewählt = MsgBoxResult.Yes) Then

                ' Imports into the depot selected in cboDepotNummer. SelectedIndex is -1 when none
                ' is chosen.
                LBoo_Ergebnis = FIMANAktienDepot.Import(cboDepotNummer.SelectedIndex, openFileDialog1.FileName, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If (LBoo_Ergebnis = False) Then
                    Info_Zeile("ERROR", "Das Depot konnte nicht importiert werden", "", False)
                Else
                    ' The list is rebuilt only after a successful import.
                    Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung, False)
                End If
            End If
        End If

    End Sub

    Private Sub btnService_Click(sender As Object, e As EventArgs) Handles btnService.Click

        If PanServiceMenue.Visible = False Then
            PanServiceMenue.Visible = True
            ' BringToFront keeps the panel drawn above the other controls.
            PanServiceMenue.BringToFront()
        Else
            PanServiceMenue.Visible = False
        End If
    End Sub

    Private Sub SuchenMenue_ausblenden()
        PanServiceMenue.Visible = False
    End Sub

    Sub SortierungenAuflisten()
        cboSortierung.Items.Clear()
        cboSortierung.Items.Add("Aktienname")
        cboSortierung.Items.Add("Kaufdatum")
        cboSortierung.Items.Add("Währung")
    End Sub

    Private Sub chkEoD_CheckedChanged(sender As Object, e As EventArgs) Handles chkEoD.CheckedChanged
        Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, MStr_Sortierung)
    End Sub

    Private Sub cboDepotNummer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDepotNummer.SelectedIndexChanged
        ' Forwards to the existing Combo2 handler.
        Combo2_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cboAktienart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAktienart.SelectedIndexChanged
        ' Forwards to the existing Combo3 handler.
        Combo3_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cboSortierung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSortierung.SelectedIndexChanged
        ' Selection changes are ignored until MBoo_jetzt_anzeigen is True.
        If MBoo_jetzt_anzeigen = False Then Exit Sub
        ' Case numbers follow the item order in SortierungenAuflisten (Aktienname, Kaufdatum,
        ' Währung). Reordering those items needs the same change here.
        Select Case cboSortierung.SelectedIndex
            Case 0 : Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, "AKTIENFIRMA,KAUFDATUM,VERKAUFSDATUM")
            Case 1 : Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, "KAUFDATUM,AKTIENFIRMA,VERKAUFSDATUM")
            Case 2 : Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, "WAEHRUNG,AKTIENFIRMA,KAUFDATUM,VERKAUFSDATUM")

        End Select
        ' This lists with MStr_Sortierung, not with the sort string passed just above.
        Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung, False)
    End Sub

    Private Sub BtnAktienAuswahl_Click(sender As Object, e As EventArgs) Handles BtnAktienAuswahl.Click

        Dim zAktie As FIMANAktienName
        zAktie = Aktien_Auswahl_Show()
        ' Assigning Text raises TextChanged, so AktienKennungen_anzeigen runs before the Tag below
        ' is updated.
        TxtGesellschaft.Text = zAktie.AKTIE
        TxtGesellschaft.Tag = zAktie.NR.ToString

    End Sub

    Private Sub CboGesellschaft_TextChanged(sender As Object, e As EventArgs)
        AktienKennungen_anzeigen()
    End Sub

    Private Sub TxtGesellschaft_TextChanged(sender As Object, e As EventArgs) Handles TxtGesellschaft.TextChanged
        AktienKennungen_anzeigen()
    End Sub

    Private Sub LvAktien_Click(sender As Object, e As EventArgs) Handles LvAktien.Click
        DepotWert_anzeigen()
    End Sub

    Private Sub LvAktien_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvAktien.DrawColumnHeader

    End Sub

    Private Sub LvAktien_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvAktien.DrawItem

    End Sub

    Private Sub LvAktien_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvAktien.DrawSubItem


    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs) Handles RbNeu.Click
        Depot_Neu()
    End Sub

    Private Sub RbModul_Click(sender As Object, e As EventArgs) Handles RbModul.Click
        Modul_beenden()
    End Sub

    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs) Handles RbHinzufuegen.Click
        Depot_Hinzufügen(FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub RbAendern_Click(sender As Object, e As EventArgs) Handles RbAendern.Click
        Depot_Aendern()
    End Sub

    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs) Handles RbLoeschen.Click
        Depot_Loeschen(FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub RbRefresh_Click(sender As Object, e As EventArgs) Handles RbRefresh.Click
        ' Refresh always uses the standard sort, not the one currently chosen.
        Dim LStr_Sortierung As String = Konstanten.DepotSortierung_Standard()
        Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, LStr_Sortierung)
    End Sub

    Private Sub RbDrucken_Click(sender As Object, e As EventArgs) Handles RbDrucken.Click
        Depot_drucken()
    End Sub

    Private Sub RbExportSpeichern_Click(sender As Object, e As EventArgs) Handles RbExportSpeichern.Click
        Command2_Click()
    End Sub

    Private Sub RbWertentwicklung_Click(sender As Object, e As EventArgs) Handles RbWertentwicklung.Click
        Command6_Click()
    End Sub

    Private Sub RbDepotuebersicht_Click(sender As Object, e As EventArgs) Handles RbDepotuebersicht.Click
        Depot_Uebersicht()
    End Sub

    Private Sub RbEinstellungen_Click(sender As Object, e As EventArgs) Handles RbEinstellungen.Click
        Einstellungen_aufrufen()
    End Sub

    Private Sub RbHilfe_Click(sender As Object, e As EventArgs) Handles RbHilfe.Click
        Offline_Hilfe_anzeigen()
    End Sub

    Private Sub LvAktien_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LvAktien.ColumnClick

        ' One type per ListView column, looked up by column index. The 19 entries must match the
        ' column count, or clicking a further column raises an ArgumentOutOfRangeException.
        Dim MCol_FieldTypes As New ArrayList(New String() {"Text", "Zahl", "Datum", "Zahl", "Zahl", "Datum", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Text", "Text"})

        Helper.ListviewSorter(LvAktien, sender, e, MCol_FieldTypes.Item(e.Column).ToString)

    End Sub

    Private Sub BtnSubMenueSicherungExport_Click(sender As Object, e As EventArgs) Handles BtnSubMenueSicherungExport.Click

        ServiceSicherungExport()

    End Sub

    Private Sub BtnSubMenueImport_Click(sender As Object, e As EventArgs) Handles BtnSubMenueImport.Click

        Import()

    End Sub

    Private Sub BtnSubMenueDepotwertentwicklung_Click(sender As Object, e As EventArgs) Handles BtnSubMenueDepotwertentwicklung.Click

        ServiceDepotWertEntwicklung()
    End Sub

    Private Sub BtnSubMenueDauerauftraege_Click(sender As Object, e As EventArgs) Handles BtnSubMenueDauerauftraege.Click

        ServiceDauerAuftraege()

    End Sub

    Private Sub BtnSubMenueEinstellungen_Click(sender As Object, e As EventArgs) Handles BtnSubMenueEinstellungen.Click

        ServiceEinstellungen()

    End Sub

    Private Sub BtnSubMenueTabelleInZwischenablage_Click(sender As Object, e As EventArgs) Handles BtnSubMenueTabelleInZwischenablage.Click

        ServiceTabelleInZwischenablageKopieren()

    End Sub

    Private Sub BtnSchliessenSubmenue_Click(sender As Object, e As EventArgs) Handles BtnSchliessenSubmenue.Click

        PanServiceMenue.Visible = False
    End Sub

    Private Sub RbAssistent_Click(sender As Object, e As EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent(True)
    End Sub
End Class
