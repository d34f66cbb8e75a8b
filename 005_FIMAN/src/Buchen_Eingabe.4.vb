Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Windows.Forms.ListView
Imports FB = FIBU_Global
Imports KON = FIMANKonten
Imports KT1 = FIBU_Global.TY_KONTO
Imports SF = System.Windows.Forms
Imports ZR = FIMANSteuer
Imports kst = FIBU_Global.TY_KOSTENSTELLENRAUM
Imports ART = FIBU_Global.TY_BUCHUNG
Imports EIN = FIBU_Global.EBuchungsStatus

Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the inputs of one tab page. Fields whose GBoo_Buchen_*_lassen flag is True keep their
    ''' values. Amounts, currency, address key and preview labels are always reset.
    ''' </summary>
    Public Sub Loeschen_nach_Click(LPage_Page As TabPage)
        Dim LStr_Waehrung As String
        'Achtung: kann auch durch Vorbuchen oder Zwischenspeichern und wieder aufrufen aufgerufen werden
        '        1. in Loeschen_nach_Click(): checked! für Leeren der Felder beachten!
        Try
            ' Any page other than the single-posting page takes the split-posting branch.
            If LPage_Page.Name = pagEinzelbuchungen.Name Then
                'Eingabefelder einzeln löschen
                cboWaehrungEB.Text = Konstanten.Waehrung_Standard()
                ' The currency is read after the reset, so the cleared preview rows are formatted
                ' in the default currency.
                LStr_Waehrung = cboWaehrungEB.Text
                If FIMANParameter.GBoo_Buchen_BelegText_lassen = False Then
                    txtBeleg.Text = ""
                End If
                If FIMANParameter.GBoo_Buchen_DatumText_lassen = False Then
                    ' Today's day and month within the booking year, e.g. today 14.03 and year
                    ' "2023" give 14.03.2023.
                    dtpEinzelbuchungen.Value = Datum_im_Buchungsjahr()
                End If
                If FIMANParameter.GBoo_Buchen_SollText_lassen = False Then
                    CboKontoSollErstellung.Text = ""
                    CboKontoSollAusgleich.Text = ""
                End If
                If FIMANParameter.GBoo_Buchen_HabenText_lassen = False Then
                    CboKontoHabenErstellung.Text = ""
                    CboKontoHabenAusgleich.Text = ""
                End If
                txtBetrag.Text = ""
                If FIMANParameter.GBoo_Buchen_BuchungsText_lassen = False Then
                    txtText1.Text = ""
                    txtText2.Text = ""
                    If GInt_AbSchluss <> 1 Then txtText3.Text = ""
                End If

                LblKontoBeschreibungSoll.Text = ""
                LblKontoBeschreibungHaben.Text = ""
                ' A single posting shows only preview rows 0 and 1. Clearing row 0 also blanks the
                ' document and date labels.
                For I As Integer = 0 To 1 'zwei Stufen
                    List_Buch(I, "", "", "", "", 0, 0, "", LStr_Waehrung)
                Next

                LblKontostandSollAlt.Text = ""
                LblKontostandHabenAlt.Text = ""
                LblKontostandSollNeu.Text = ""
                LblKontostandHabenNeu.Text = ""

                CbTerminBuchen.Checked = False

                txtAdresseSchluessel.Text = ""
                txtAdresseSchluessel.Tag = ""

                ChkSteuerrelevanz.Checked = False
                CboSteuerrelevanzKategorie.SelectedIndex = 0

                CbKostenart.SelectedIndex = 0

                TxtLink.Text = ""
                txtAdresseSchluessel.Text = ""
                TxtBeschreibung.Text = ""
                TxtTitel.Text = ""
            Else
                'Eingabefelder einzeln löschen
                cboWaehrungDB.Text = Konstanten.Waehrung_Standard()
                LStr_Waehrung = cboWaehrungDB.Text
                If FIMANParameter.GBoo_Buchen_BelegText_lassen = False Then
                    txtBelegDB.Text = ""
                End If
                If FIMANParameter.GBoo_Buchen_DatumText_lassen = False Then
                    ' On the split page today's day and month are used within the booking year.
                    dtpDoppelbuchungen.Value = Datum_im_Buchungsjahr()
                End If
                If FIMANParameter.GBoo_Buchen_SollText_lassen = False Then
                    cbKontoSoll1.Text = ""
                    cbKontoSoll2.Text = ""
                    cbKontoSoll3.Text = ""
                    cbKontoSoll4.Text = ""
                    cbKontoSoll5.Text = ""
                    cbKontoSoll6.Text = ""
                    cbKontoSoll7.Text = ""
                    cbKontoSoll8.Text = ""
                End If
                If FIMANParameter.GBoo_Buchen_HabenText_lassen = False Then
                    cbKontoHaben1.Text = ""
                    cbKontoHaben2.Text = ""
                    cbKontoHaben3.Text = ""
                    cbKontoHaben4.Text = ""
                    cbKontoHaben5.Text = ""
                    cbKontoHaben6.Text = ""
                    cbKontoHaben7.Text = ""
                    cbKontoHaben8.Text = ""
                End If
                txtBetragSoll1.Text = ""
                txtBetragSoll2.Text = ""
                txtBetragSoll3.Text = ""
                txtBetragSoll4.Text = ""
                txtBetragSoll5.Text = ""
                txtBetragSoll6.Text = ""
                txtBetragSoll7.Text = ""
                txtBetragSoll8.Text = ""

                txtBetragHaben1.Text = ""
                txtBetragHaben2.Text = ""
                txtBetragHaben3.Text = ""
                txtBetragHaben4.Text = ""
                txtBetragHaben5.Text = ""
                txtBetragHaben6.Text = ""
                txtBetragHaben7.Text = ""
                txtBetragHaben8.Text = ""
                If FIMANParameter.GBoo_Buchen_BuchungsText_lassen = False Then
                    txtZusatzText3_1.Text = ""
                    txtZusatzText3_2.Text = ""
                    txtZusatzText3_3.Text = ""
                    txtZusatzText3_4.Text = ""
                    txtZusatzText3_5.Text = ""
                    txtZusatzText3_6.Text = ""
                    txtZusatzText3_7.Text = ""
                    txtZusatzText3_8.Text = ""
                End If
                ' Eight rows, matching the eight debit/credit line pairs. Row 0 also blanks the
                ' document and date labels.
                For I As Integer = 0 To 7 'acht Zeilen
                    List_Buch(I, "", "", "", "", 0, 0, "", LStr_Waehrung)
                Next
                If FIMANParameter.GBoo_Buchen_BuchungsText_lassen = False Then
                    txtZusatzText1.Text = ""
                    If GInt_AbSchluss <> 1 Then txtZusatzText2.Text = ""
                End If
                TxtAdresseSchluesselDoppelbuchung.Text = ""
                TxtAdresseSchluesselDoppelbuchung.Tag = ""
                CbTerminBuchenDoppelbuchung.Checked = False
            End If
            ' Runs after either branch, so the next save is never treated as coming from a
            ' prepared posting.
            MInt_Vorbuchung_gewaehlt = 0 'Buchung war nicht über Vorbuchung gewählt

            ' Forces an immediate repaint so the cleared fields show at once.
            Refresh()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:loeschen_nach_click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills one preview row of labels. Amounts are shown as money with 2 decimals in the given
    ''' currency, so a 0 amount still shows a formatted zero and does not leave the label empty.
    ''' </summary>
    Sub List_Buch(LInt_Zeile As Integer, LStr_Beleg As String, LStr_Datum As String,
                  LStr_Konto_Soll As String, LStr_Konto_Haben As String,
                  LDou_Betrag_Soll As Double, LDou_Betrag_Haben As Double,
                  LStr_Text3 As String, LStr_Waehrung As String)
        Try
            'Doppelbuchungen: Ausgelagertes Modul

            'Einzelbuchungen:
            If LInt_Zeile > 1 Then 'korrektur: Sonnst können Label nicht versteckt werden
                ' Rows 2 to 7 always get an empty Text3 whatever is passed in. Beleg is only shown
                ' on row 0, so blanking it here changes nothing visible.
                LStr_Beleg = ""
                LStr_Text3 = ""
            End If
            ' Rows outside 0 to 7 match no case and change nothing. Row 0 is the only row that
            ' shows the document and date labels.
            Select Case LInt_Zeile
                Case 0
                    lblDBBeleg.Text = LStr_Beleg
                    lblDBDatum.Text = LStr_Datum
                    lblDBKontoSoll1.Text = LStr_Konto_Soll
                    lblDBBetragSoll1.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben1.Text = LStr_Konto_Haben
                    lblDBBetragHaben1.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_1.Text = LStr_Text3
                Case 1
                    lblDBKontoSoll2.Text = LStr_Konto_Soll
                    lblDBBetragSoll2.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben2.Text = LStr_Konto_Haben
                    lblDBBetragHaben2.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_2.Text = LStr_Text3
                Case 2
                    lblDBKontoSoll3.Text = LStr_Konto_Soll
                    lblDBBetragSoll3.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben3.Text = LStr_Konto_Haben
                    lblDBBetragHaben3.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_3.Text = LStr_Text3
                Case 3
                    lblDBKontoSoll4.Text = LStr_Konto_Soll
                    lblDBBetragSoll4.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben4.Text = LStr_Konto_Haben
                    lblDBBetragHaben4.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_4.Text = LStr_Text3
                Case 4
                    lblDBKontoSoll5.Text = LStr_Konto_Soll
                    lblDBBetragSoll5.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben5.Text = LStr_Konto_Haben
                    lblDBBetragHaben5.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_5.Text = LStr_Text3
                Case 5
                    lblDBKontoSoll6.Text = LStr_Konto_Soll
                    lblDBBetragSoll6.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben6.Text = LStr_Konto_Haben
                    lblDBBetragHaben6.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_6.Text = LStr_Text3
                Case 6
                    lblDBKontoSoll7.Text = LStr_Konto_Soll
                    lblDBBetragSoll7.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben7.Text = LStr_Konto_Haben
                    lblDBBetragHaben7.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_7.Text = LStr_Text3
                Case 7
                    lblDBKontoSoll8.Text = LStr_Konto_Soll
                    lblDBBetragSoll8.Text = Zahlformat(LDou_Betrag_Soll, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBKontoHaben8.Text = LStr_Konto_Haben
                    lblDBBetragHaben8.Text = Zahlformat(LDou_Betrag_Haben, ZAHLFORMAT_ART.Geldbetrag, False, LStr_Waehrung, 2)
                    lblDBZusatzText3_8.Text = LStr_Text3
            End Select

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:List_Buch", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The main window's mode and title are set again each time this form is activated, so they
    ''' match this module after switching back from another one.
    ''' </summary>
    Private Sub Buchen_Eingabe_Modul_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buchen_Eingabe_Modul_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBuchen, Modul.Buchen_Eingabe_Modul, True, pForm, tp)
    End Sub

    Sub Buchen_Eingabe_Modul_SetMode()
        Dim Anz As New FIMANAnsicht
        Anz.Titel = "Buchen"
        Anz.TabStart = True
        Anz.GroupModul = True
        Anz.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Anz.GroupEditieren = True
        Anz.GroupEditierenNeu = True
        ' The Add action is shown only while posting is allowed, which is false after the year is
        ' closed.
        If MBoo_BuchenErlaubt Then
            Anz.GroupEditierenHinzufuegen = True
        Else
            Anz.GroupEditierenHinzufuegen = False
        End If
        Anz.GroupAktionen = True
        Anz.TextNeu = "neue Buchung beginnen"
        Anz.TextHinzufuegen = "nur Buchung durchführen"
        Anz.GroupEditierenAendern = False
        Anz.GroupEditierenLoeschen = False
        Anz.GroupHilfe = True
        ' "buchen und überweisen" is offered only when MBoo_UeberweisenErlaubt is set.
        If MBoo_UeberweisenErlaubt Then
            Anz.GroupAktion1 = True
        Else
            Anz.GroupAktion1 = False
        End If
        Anz.GroupAktion2 = True
        Anz.GroupAktion3 = True
        Anz.GroupAktion4 = True
        Anz.TextAktion1 = "buchen und überweisen"
        Anz.TextAktion2 = "Kontenplan"
        Anz.TextAktion3 = "Buchung zwischenspeichern"
        Anz.TextAktion4 = "Stapelbuchungen ausführen"

        Hauptmenue_MDIForm.SetMode(Anz)
    End Sub

    ''' <summary>
    ''' Stores the assistant checkbox as a parameter when the form has closed.
    ''' </summary>
    Private Sub Buchen_Eingabe_Modul_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FIMANParameter.GBoo_Assistent_Buchen = Check1.Checked
        Parameter_Assistent_Speichern(Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

    ''' <summary>
    ''' The keys "NET_BUCHEN" and "NET_BUCHEN_DATUM" pair each list with its stored widths. Renaming
    ''' one loses the saved widths.
    ''' </summary>
    Sub SpaltenBreite_speichern()
        SpaltenBreite_speichern_Tabelle("NET_BUCHEN", LvLetzteBuchungen)
        SpaltenBreite_speichern_Tabelle("NET_BUCHEN_DATUM", LvDatumsBuchungen)
    End Sub

    ''' <summary>
    ''' Column widths are saved before the tab entry is removed. The keys must match those used in
    ''' SpaltenBreite_laden.
    ''' </summary>
    Private Sub Buchen_Eingabe_Modul_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SpaltenBreite_speichern()
        TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>
    ''' In Windows Forms, the form receives keys typed into child controls only when KeyPreview is
    ''' set.
    ''' </summary>
    Private Sub Buchen_Eingabe_Modul_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                If MBoo_BuchenErlaubt Then Hinzufuegen()
            Case Keys.F3
                BuchenPruefen_Click()
            Case Keys.F4
                Hilfe_Assistent()
            Case Keys.F5
                Buchen_Kontenplan()
        End Select
    End Sub

    Sub FarbenFestlegen()
        ' Double buffering reduces flicker while the many styled controls repaint.
        DoubleBuffered = True

        HintergrundAnpassungForm(Me, FormArt.Standard)

        pagEinzelbuchungen.BackColor = Tablet_Backcolor(FormArt.Standard)
        pagDoppelbuchungen.BackColor = Tablet_Backcolor(FormArt.Standard)
        PagKostenverteilung.BackColor = Tablet_Backcolor(FormArt.Standard)

        ListViewAnpassung(LvLetzteBuchungen, True, FormArt.Standard, False, False, FormName.Standard)
        ListViewAnpassung(LvDatumsBuchungen, True, FormArt.Standard, False, False, FormName.Standard)
        ListBoxAnpassung(List5, True, FormArt.Standard, BorderStyle.None, FormName.Standard)

        SchriftanpassungenAlle(Me, FormArt.Standard)

        TabAnpassungen(QTCBuchungen, FormArt.Standard)
        TabPageAnpassung(pagEinzelbuchungen, False, FormArt.Standard)
        TabPageAnpassung(pagDoppelbuchungen, False, FormArt.Standard)
        TabPageAnpassung(PagKostenverteilung, False, FormArt.Standard)
        TabPageAnpassung(PagSteuern, False, FormArt.Standard)

        TabAnpassungen(QTCVorbuchungen, FormArt.Standard)
        TabPageAnpassung(pagVorbuchen, False, FormArt.Standard)
        TabPageAnpassung(pagUmsatzsteuer, False, FormArt.Standard)
        TabPageAnpassung(pagBuchungsart, False, FormArt.Standard)
        TabPageAnpassung(PagZwischengespeichert, False, FormArt.Standard)
        ListBoxAnpassung(LbZwischengespeichert, True, FormArt.Standard, BorderStyle.None, FormName.Standard)

        TabAnpassungen(TabAdresseDokument, FormArt.Standard)
        TabPageAnpassung(PagAdresse, False, FormArt.Standard)
        TabPageAnpassung(PagDokument, False, FormArt.Standard)

        ButtonAnpassung(btnAdresse, FormArt.Standard, True)
        ButtonAnpassung(btnHabenkonto, FormArt.Standard, True)
        ButtonAnpassung(btnHilfe, FormArt.Standard, True)
        ButtonAnpassung(btnNummer, FormArt.Standard, True)
        ButtonAnpassung(btnOP, FormArt.Standard, True)
        ButtonAnpassung(btnRechner, FormArt.Standard, True)
        ButtonAnpassung(btnSollkonto, FormArt.Standard, True)

        ComboBoxAnpassung(CboKontoSollErstellung, FormArt.Standard, 15)
        ComboBoxAnpassung(CboKontoHabenErstellung, FormArt.Standard, 15)

        ComboBoxAnpassung(CboKontoSollAusgleich, FormArt.Standard, 15)
        ComboBoxAnpassung(CboKontoHabenAusgleich, FormArt.Standard, 15)
        ComboBoxAnpassung(CboSteuerrelevanzKategorie, FormArt.Standard, 15)

        ListBoxAnpassung(LbVorbuchen, True, FormArt.Standard, BorderStyle.None, FormName.Standard)
        CheckBoxAnpassung(ChkSteuerrelevanz, FormArt.Standard)

        ' Keeps the address/document tabs above any controls that overlap them.
        TabAdresseDokument.BringToFront()
    End Sub

    Private Sub SpaltenBreite_laden()
        SpaltenBreite_laden_Tabelle("NET_BUCHEN", LvLetzteBuchungen)
        SpaltenBreite_laden_Tabelle("NET_BUCHEN_DATUM", LvDatumsBuchungen)
    End Sub

    Private Sub Buchen_Eingabe_Modul_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' This runs outside the Try, so an error here is not reported by this handler.
        pForm = TabSteuerung(pForm, Me, tp)

        Try
            Info_Zeile("INFO", "Geschäftsvorfälle können gebucht werden", "", False)

            PicSummenFalschDoppelbuchung.Visible = False

            MPag_Ansicht = pagEinzelbuchungen

            ' Each list is indexed from 0, so index 0 is control 1. The order of the Add calls
            ' must follow the row numbering that index lookups rely on.
            Option1.Add(rbBuchungsart0)
            Option1.Add(rbBuchungsart1)
            Option1.Add(rbBuchungsart2)
            Option1.Add(rbBuchungsart3)

            Text_3.Add(txtZusatzText3_1)
            Text_3.Add(txtZusatzText3_2)
            Text_3.Add(txtZusatzText3_3)
            Text_3.Add(txtZusatzText3_4)
            Text_3.Add(txtZusatzText3_5)
            Text_3.Add(txtZusatzText3_6)
            Text_3.Add(txtZusatzText3_7)
            Text_3.Add(txtZusatzText3_8)

            Betrag_S.Add(txtBetragSoll1)
            Betrag_S.Add(txtBetragSoll2)
            Betrag_S.Add(txtBetragSoll3)
            Betrag_S.Add(txtBetragSoll4)
            Betrag_S.Add(txtBetragSoll5)
            Betrag_S.Add(txtBetragSoll6)
            Betrag_S.Add(txtBetragSoll7)
            Betrag_S.Add(txtBetragSoll8)

            Betrag_H.Add(txtBetragHaben1)
            Betrag_H.Add(txtBetragHaben2)
            Betrag_H.Add(txtBetragHaben3)
            Betrag_H.Add(txtBetragHaben4)
            Betrag_H.Add(txtBetragHaben5)
            Betrag_H.Add(txtBetragHaben6)
            Betrag_H.Add(txtBetragHaben7)
            Betrag_H.Add(txtBetragHaben8)

            Combo_S.Add(cbKontoSoll1)
            Combo_S.Add(cbKontoSoll2)
            Combo_S.Add(cbKontoSoll3)
            Combo_S.Add(cbKontoSoll4)
            Combo_S.Add(cbKontoSoll5)
            Combo_S.Add(cbKontoSoll6)
            Combo_S.Add(cbKontoSoll7)
            Combo_S.Add(cbKontoSoll8)

            Combo_H.Add(cbKontoHaben1)
            Combo_H.Add(cbKontoHaben2)
            Combo_H.Add(cbKontoHaben3)
            Combo_H.Add(cbKontoHaben4)
            Combo_H.Add(cbKontoHaben5)
            Combo_H.Add(cbKontoHaben6)
            Combo_H.Add(cbKontoHaben7)
            Combo_H.Add(cbKontoHaben8)

            ' Option3D1 must be filled before the index lookup further down, or that lookup fails.
            Option3D1.Add(RadioButton1)
            Option3D1.Add(RadioButton2)

            Text = "Buchen " & FIMANParameter.GStr_BuchungsJahr

            Lastbuchen_List(FIMANParameter.GStr_BuchungsJahr, LvLetzteBuchungen, FIMANDatenbank.GSQLServer)
            Lastbuchen_Datum()

            rbBuchungsart0.Checked = True
            rbBuchungsart0.Text = GT_BuchungsArt(0, FIMANSprache.GInt_Sprache).TEXT
            rbBuchungsart1.Text = GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).TEXT
            rbBuchungsart2.Text = GT_BuchungsArt(2, FIMANSprache.GInt_Sprache).TEXT
            rbBuchungsart3.Text = GT_BuchungsArt(3, FIMANSprache.GInt_Sprache).TEXT

            Vorbuchen_auflisten()
            Zwischengespeichert_auflisten()

            'Kostenarten, Ausgabearten, Objekte() lesen, anzeigen
            Kostenarten_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)

            Select Case FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung
                Case 0 'Einsteiger
                    List5.Visible = False
                    Text3.Visible = False
                    RadioButton1.Checked = True
                    btnHilfe.Visible = False

                Case 1 'Profi
                    List5.Visible = True
                    btnHilfe.Visible = True
                    Text3.Visible = True
                    RadioButton1.Checked = True

            End Select

            ' MInt_Umsatzsteuer_Art is used as an index here, before it is reset to 0 further
            ' down, so it must be 0 or 1 at this point; any other value throws, and the Catch then
            ' skips the rest of loading, including filling the account pickers.
            Option3D1(MInt_Umsatzsteuer_Art).Checked = True

            ' Progress runs from 0 to 100 across classes 0 to 9, e.g. J = 4 gives 100 * 4 / 9 ≈
            ' 44.4.
            For J As Integer = 0 To 9 'Klassen 0 bis 9
                FortschrittsAnzeige(0 + 100 * J / 9)
                ' Each class has slots 0 to 330. Only slots with Konto_belegt = 1 are offered in
                ' the pickers; a Nothing slot produces one warning line per slot.
                For I = 0 To 330 'Konten
                    If IsNothing(KontoDB(I, J)) = False Then
                        If KontoDB(I, J).Konto_belegt = 1 Then

                            'Combos füllen
                            CboKontoSollErstellung.Items.Add(Kontoanzeige(I, J))
                            CboKontoHabenErstellung.Items.Add(Kontoanzeige(I, J))

                            CboKontoSollAusgleich.Items.Add(Kontoanzeige(I, J))
                            CboKontoHabenAusgleich.Items.Add(Kontoanzeige(I, J))

                            ' Val gives 0 for a non-numeric BLZ, so only accounts with a numeric
                            ' bank code above 0 add their bank name. The same bank can appear more
                            ' than once.
                            If Val(KontoDB(I, J).BLZ) > 0 Then
                                Combo1.Items.Add(Trim(KontoDB(I, J).Bank))
                            End If

                            cbKontoSoll1.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll2.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll3.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll4.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll5.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll6.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll7.Items.Add(Kontoanzeige(I, J))
                            cbKontoSoll8.Items.Add(Kontoanzeige(I, J))

                            cbKontoHaben1.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben2.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben3.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben4.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben5.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben6.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben7.Items.Add(Kontoanzeige(I, J))
                            cbKontoHaben8.Items.Add(Kontoanzeige(I, J))
                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" &
                                   I.ToString & " / Klasse:" & J.ToString &
                                   " ) kann nicht gelesen werden.", "", False)
                    End If
                Next
            Next

            ' The tax-type radio chosen above stays checked; only the field is reset.
            MInt_Umsatzsteuer_Art = 0
            MBoo_BuchenErlaubt = True
            ' After the year is closed, adding postings is disabled, and the text fields are fixed
            ' and locked to mark postings made after closing.
            If GInt_AbSchluss = 1 Then 'Abgeschlossen
                MBoo_BuchenErlaubt = False
                'Die folgenden Optionen können auf Ist zurückgesetzt werden
                GInt_Buchungsart_Ist = 3 'nur Ertrag/Aufwand erlaubt
                rbBuchungsart0.Checked = True
                txtText3.Text = "Buchung nach Jahresabschluß"
                txtText3.Enabled = False
                txtZusatzText2.Text = "Buchung nach Jahresabschluß"
                txtZusatzText2.Enabled = False
            End If
            ' This must run after MBoo_BuchenErlaubt has been set, because it uses that flag to
            ' show or hide the Add action. Activated calls it again later with the same flag.
            Buchen_Eingabe_Modul_SetMode()

            ' Item 0 means no tax key, and items 1 to 12 follow GT_STEUERN, so the list index
            ' equals the tax key number.
            List5.Items.Clear()
            List5.Items.Add("0-ohne")
            For I = 1 To 12
                List5.Items.Add(Trim(I.ToString) & "-" & Trim(FIMANSteuer.GT_STEUERN(I).TEXT1))
            Next
            MBoo_AssistentAnzeigen = True
            MBoo_KontenplanAnzeigen = False
            MInt_KontenKlasse = 0

            ' Today's day and month within the booking year, applied to both date pickers.
            dtpEinzelbuchungen.Value = Datum_im_Buchungsjahr()
            dtpDoppelbuchungen.Value = Datum_im_Buchungsjahr()

            List_Buch_Leer()

            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Buchen")

            SpaltenBreite_laden()
            FortschrittsAnzeigeOff()

            Waehrungen_auflisten()
            Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Buchen_Eingabe_Modul_Load", ex, ex.Message, True, True, False)
        End Try
        ' This is outside the Try, so it runs even when loading failed.
        OKOFF()
    End Sub

    ''' <summary>
    ''' Both currency pickers, for single and split postings, get the same default choices.
    ''' </summary>
    Private Sub Waehrungen_auflisten()
        Waehrung_Standard_DM_EUR(cboWaehrungEB)
        Waehrung_Standard_DM_EUR(cboWaehrungDB)
    End Sub

    ''' <summary>
    ''' Today's day and month in the booking year; 29 February becomes the 28th in a year without it.
    ''' </summary>
    Private Function Datum_im_Buchungsjahr() As Date
        Dim LInt_Jahr As Integer = CDate("01.01." & RightS(FIMANParameter.GStr_BuchungsJahr, 2)).Year
        Return New Date(LInt_Jahr, Now.Month, Math.Min(Now.Day, Date.DaysInMonth(LInt_Jahr, Now.Month)))
    End Function

    Sub Hilfe_Assistent()
        Dim Ass As New AssistentAllgemein
        Ass.ModulName = "Assistent für 'Buchen'"
        Ass.ModulVerwendung = "'Buchen' verwenden"
        Ass.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Buchen'"
        Ass.Info = "Bitte geben Sie hier Ihre Buchungen ein. Oben sehen Sie die letzten Buchungen, ... ... unten sehen Sie die aktuelle Buchung. Sie können die Umsatzsteuer automatisch herausbuchen lassen ... Doppelbuchungen können natürlich auch getätigt werden."
        Ass.OfflineHilfe = "OFFLINE_HILFE_Buchen"
        Ass.Show()
        Vordergrund(Ass, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub
End Class
