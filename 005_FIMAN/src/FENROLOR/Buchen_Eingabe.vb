Imports FIMAN
Imports System.Windows.Forms
Imports FIMAN.FIMANDokumente
Imports ObteNix

Namespace Global.FIMAN
Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form


    Private Sub Vorbuchen_anzeigen()
        Dim VorbuchungsID As Integer
        VorbuchungsID = Helper.Get_Tag(LbVorbuchen)
        Try
            ' MPag_Ansicht is assigned only in QTabControl1_Click. Until a tab has been clicked it
            ' is Nothing, and reading Name throws into the Catch below, so no template is loaded.
            If MPag_Ansicht.Name = pagEinzelbuchungen.Name Then
                ' Only template IDs greater than 1 are loaded. An ID of 0 or 1 leaves the form
                ' unchanged and shows no message.
                If VorbuchungsID > 1 Then
                    Dim Vorbuchung As New FIMANVorbuchen
                    If Vorbuchung.Read(VorbuchungsID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                        CboKontoSollErstellung.Text = Vorbuchung.Konto_Soll_Erstellung.TrimEnd
                        CboKontoHabenErstellung.Text = Vorbuchung.Konto_Haben_Erstellung.TrimEnd
                        CboKontoSollAusgleich.Text = Vorbuchung.Konto_Soll_Ausgleich.TrimEnd
                        CboKontoHabenAusgleich.Text = Vorbuchung.Konto_Haben_Ausgleich.TrimEnd
                        ' A zero or negative template amount leaves txtBetrag unchanged, so
                        ' whatever was typed before remains.
                        If Vorbuchung.Betrag > 0.0 Then txtBetrag.Text = Helper.Zahlformat(Vorbuchung.Betrag,, False, False, 2)
                        txtText1.Text = Help.Datum_Wandler(Vorbuchung.Text1.TrimEnd)
                        txtText2.Text = Help.Datum_Wandler(Vorbuchung.Text2.TrimEnd)
                        txtText3.Text = Help.Datum_Wandler(Vorbuchung.Text3.TrimEnd)
                        ' Setting CbKostenart raises its SelectedIndexChanged handler, which
                        ' passes CbAusgabeArt and CbObjekt to Kostenarten_Objekt_auflisten. The
                        ' Ausgabeart and Objekt selections come after it so they are made once
                        ' that call has run. This only happens when the index actually changes.
                        CbKostenart.SelectedIndex = Vorbuchung.Kostenart
                        CbAusgabeArt.SelectedIndex = Vorbuchung.Ausgabeart
                        ' Setting Checked in code does not raise the Click event, so
                        ' SteuerrelevanzAktivieren does not run here. The category display is set
                        ' by the next call instead.
                        ChkSteuerrelevanz.Checked = Vorbuchung.Steuerrelevanz
                        Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie, Vorbuchung.SteuerrelevanzKategorie)
                        ' Every item whose ItemID equals Vorbuchung.Objekt is selected in turn, so
                        ' with duplicate IDs the last match wins. If nothing matches, the previous
                        ' selection stays.
                        If CbObjekt.Items.Count > 0 Then
                            For i As Integer = 0 To CbObjekt.Items.Count - 1
                                Dim CBOItem As ListBoxItem = CType(CbObjekt.Items(i), ListBoxItem)
                                If CInt(CBOItem.ItemID) = Vorbuchung.Objekt Then CbObjekt.SelectedIndex = i
                            Next
                        End If

                        FIMANAdresse.Adresse_Schluessel_ID(Vorbuchung.Adresse_Schluessel, txtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                        ' Mwst, Kostenart, Ausgabeart and Kontenart_Gliederung_Einfach are used
                        ' directly as positions in their lists. A stored value outside a list's
                        ' range throws and ends the load in the Catch, with the fields set so far
                        ' left filled.
                        List5.SetSelected(Vorbuchung.Mwst, True)
                        Option1(Vorbuchung.Kontenart_Gliederung_Einfach).Checked = True
                        ' The marker is 1 for a single-entry template and 2 for a double-entry
                        ' one. It is set before Buchung_Anzeigen runs, whereas the double-entry
                        ' branch sets it only after Doppelbuchung_anzeigen.
                        MInt_Vorbuchung_gewaehlt = 1 'für einzelbuchung
                        Buchung_Anzeigen()
                    Else
                        Fehler.Anzeige("Vorbuchen lesen", "Buchen_Eingabe:ComboBox1_SelectedIndexChanged", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
                    End If
                End If
            ElseIf MPag_Ansicht.Name = pagDoppelbuchungen.Name Then
                If VorbuchungsID > 1 Then
                    Dim Vorbuchung As New FIMANDoppelVorbuchen
                    If Vorbuchung.Read(VorbuchungsID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                        cbKontoSoll1.Text = Vorbuchung.Konto_Soll1.TrimEnd
                        cbKontoSoll2.Text = Vorbuchung.Konto_Soll2.TrimEnd
                        cbKontoSoll3.Text = Vorbuchung.Konto_Soll3.TrimEnd
                        cbKontoSoll4.Text = Vorbuchung.Konto_Soll4.TrimEnd
                        cbKontoSoll5.Text = Vorbuchung.Konto_Soll5.TrimEnd
                        cbKontoSoll6.Text = Vorbuchung.Konto_Soll6.TrimEnd
                        cbKontoSoll7.Text = Vorbuchung.Konto_Soll7.TrimEnd
                        cbKontoSoll8.Text = Vorbuchung.Konto_Soll8.TrimEnd
                        cbKontoHaben1.Text = Vorbuchung.Konto_Haben1.TrimEnd
                        cbKontoHaben2.Text = Vorbuchung.Konto_Haben2.TrimEnd
                        cbKontoHaben3.Text = Vorbuchung.Konto_Haben3.TrimEnd
                        cbKontoHaben4.Text = Vorbuchung.Konto_Haben4.TrimEnd
                        cbKontoHaben5.Text = Vorbuchung.Konto_Haben5.TrimEnd
                        cbKontoHaben6.Text = Vorbuchung.Konto_Haben6.TrimEnd
                        cbKontoHaben7.Text = Vorbuchung.Konto_Haben7.TrimEnd
                        cbKontoHaben8.Text = Vorbuchung.Konto_Haben8.TrimEnd
                        FIMANAdresse.Adresse_Schluessel_ID(Vorbuchung.Adresse_Schluessel, TxtAdresseSchluesselDoppelbuchung, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        ' The same rule applies to every Soll and Haben amount. Zero amounts do
                        ' not clear their fields, so values from an earlier template or entry can
                        ' remain next to the new ones.
                        If Vorbuchung.Betrag_Soll1 > 0.0 Then txtBetragSoll1.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll1,, False, False, 2)
                        If Vorbuchung.Betrag_Soll2 > 0.0 Then txtBetragSoll2.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll2,, False, False, 2)
                        If Vorbuchung.Betrag_Soll3 > 0.0 Then txtBetragSoll3.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll3,, False, False, 2)
                        If Vorbuchung.Betrag_Soll4 > 0.0 Then txtBetragSoll4.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll4,, False, False, 2)
                        If Vorbuchung.Betrag_Soll5 > 0.0 Then txtBetragSoll5.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll5,, False, False, 2)
                        If Vorbuchung.Betrag_Soll6 > 0.0 Then txtBetragSoll6.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll6,, False, False, 2)
                        If Vorbuchung.Betrag_Soll7 > 0.0 Then txtBetragSoll7.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll7,, False, False, 2)
                        If Vorbuchung.Betrag_Soll8 > 0.0 Then txtBetragSoll8.Text = Helper.Zahlformat(Vorbuchung.Betrag_Soll8,, False, False, 2)

                        If Vorbuchung.Betrag_Haben1 > 0.0 Then txtBetragHaben1.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben1,, False, False, 2)
                        If Vorbuchung.Betrag_Haben2 > 0.0 Then txtBetragHaben2.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben2,, False, False, 2)
                        If Vorbuchung.Betrag_Haben3 > 0.0 Then txtBetragHaben3.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben3,, False, False, 2)
                        If Vorbuchung.Betrag_Haben4 > 0.0 Then txtBetragHaben4.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben4,, False, False, 2)
                        If Vorbuchung.Betrag_Haben5 > 0.0 Then txtBetragHaben5.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben5,, False, False, 2)
                        If Vorbuchung.Betrag_Haben6 > 0.0 Then txtBetragHaben6.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben6,, False, False, 2)
                        If Vorbuchung.Betrag_Haben7 > 0.0 Then txtBetragHaben7.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben7,, False, False, 2)
                        If Vorbuchung.Betrag_Haben8 > 0.0 Then txtBetragHaben8.Text = Helper.Zahlformat(Vorbuchung.Betrag_Haben8,, False, False, 2)

                        txtZusatzText1.Text = Help.Datum_Wandler(Vorbuchung.Text1.TrimEnd)
                        txtZusatzText2.Text = Help.Datum_Wandler(Vorbuchung.Text2.TrimEnd)
                        txtZusatzText3_1.Text = Help.Datum_Wandler(Vorbuchung.Text31.TrimEnd)
                        txtZusatzText3_2.Text = Help.Datum_Wandler(Vorbuchung.Text32.TrimEnd)
                        txtZusatzText3_3.Text = Help.Datum_Wandler(Vorbuchung.Text33.TrimEnd)
                        txtZusatzText3_4.Text = Help.Datum_Wandler(Vorbuchung.Text34.TrimEnd)
                        txtZusatzText3_5.Text = Help.Datum_Wandler(Vorbuchung.Text35.TrimEnd)
                        txtZusatzText3_6.Text = Help.Datum_Wandler(Vorbuchung.Text36.TrimEnd)
                        txtZusatzText3_7.Text = Help.Datum_Wandler(Vorbuchung.Text37.TrimEnd)
                        txtZusatzText3_8.Text = Help.Datum_Wandler(Vorbuchung.Text38.TrimEnd)
                        Option1(Vorbuchung.Kontenart_Gliederung_Einfach).Checked = True
                        ' Besides filling the double-entry address field through the lookup above,
                        ' this branch writes the raw key into the single-entry address field. It
                        ' also checks the single-entry Option1 button.
                        txtAdresseSchluessel.Text = Vorbuchung.Adresse_Schluessel.ToString
                        Doppelbuchung_anzeigen()
                        MInt_Vorbuchung_gewaehlt = 2
                    Else
                        Fehler.Anzeige("Vorbuchen lesen", "Buchen_Eingabe:ComboBox1_SelectedIndexChanged", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ComboBox1_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Buchen")
    End Sub

    ''' <summary>
    ''' Leaving the date picker or any of the first four Soll or Haben account boxes redisplays the
    ''' double-entry bookings.
    ''' </summary>
    Private Sub DateTimePicker2_LostFocus(sender As Object, e As EventArgs) Handles dtpDoppelbuchungen.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox4_LostFocus(sender As Object, e As EventArgs) Handles cbKontoSoll1.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox5_LostFocus(sender As Object, e As EventArgs) Handles cbKontoSoll2.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox6_LostFocus(sender As Object, e As EventArgs) Handles cbKontoSoll3.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox7_LostFocus(sender As Object, e As EventArgs) Handles cbKontoSoll4.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox8_LostFocus(sender As Object, e As EventArgs) Handles cbKontoHaben1.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox9_LostFocus(sender As Object, e As EventArgs) Handles cbKontoHaben2.LostFocus
        Doppelbuchung_anzeigen()
    End Sub
    Private Sub ComboBox10_LostFocus(sender As Object, e As EventArgs) Handles cbKontoHaben3.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub ComboBox11_LostFocus(sender As Object, e As EventArgs) Handles cbKontoHaben4.LostFocus
        Doppelbuchung_anzeigen()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles btnRechner.Click
        Chat_Eingabe("taschenrechner")
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles btnHilfe.Click
        Agenten_Speak("Steuererkennung", "Damit die Umsatzsteuer autom. herausgebucht wird, muß bei den Erfolgskonten/Bestandskonten, jeweils die Option hinterlegt sein, daß die UST erkannt werden soll.", True, True)
    End Sub

    Private Sub QToolBar2_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub dtpEinzelbuchungen_ValueChanged(sender As Object, e As EventArgs) Handles dtpEinzelbuchungen.ValueChanged
        Lastbuchen_Datum()
    End Sub
    ''' <summary>
    ''' Public so the date list can be refreshed from outside this form as well. The label uses the
    ''' short date format of the current culture, and the list is restricted to GStr_BuchungsJahr as
    ''' well as the picked date.
    ''' </summary>
    Public Sub Lastbuchen_Datum()
        Dim TDate As Date = dtpEinzelbuchungen.Value
        lblDatum.Text = TDate.ToShortDateString
        Lastbuchen_Datum_List(GStr_BuchungsJahr, dtpEinzelbuchungen.Value, LvDatumsBuchungen, FIMANDatenbank.GSQLServer)
    End Sub

    ''' <summary>
    ''' The selected tab must be stored before the view and the template list are refreshed, because
    ''' Vorbuchen_anzeigen chooses single or double entry from MPag_Ansicht.
    ''' </summary>
    Private Sub QTabControl1_Click(sender As Object, e As EventArgs) Handles QTCBuchungen.Click
        MPag_Ansicht = QTCBuchungen.SelectedTab
        Ansicht_Click(FIMANDatenbank.GSQLServer)
        Vorbuchen_auflisten()
    End Sub

    Sub New()
        tp = New TabPage(My.Resources.SpracheRessource.strBuchen)
        Option1 = New List(Of RadioButton)
        Text_3 = New List(Of TextBox)
        Betrag_S = New List(Of TextBox)
        Betrag_H = New List(Of TextBox)
        Combo_S = New List(Of ComboBox)
        Combo_H = New List(Of ComboBox)
        Option3D1 = New List(Of RadioButton)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' This must follow InitializeComponent, because before that call the designer's controls
        ' do not exist yet.
        FarbenFestlegen()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnTerminverwaltung_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BtnOPBuchen_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtmOhneOP_Click(sender As Object, e As EventArgs)
        ' Resets the open-item mode to 0.
        MInt_Offene_Posten_Art = 0
    End Sub

    Private Sub BtnCloseDoppelbuchung_Click(sender As Object, e As EventArgs)
        panOpDoppelbuchung.Visible = False
    End Sub

    Private Sub BtnAdresseDoppelbuchung_Click(sender As Object, e As EventArgs) Handles BtnAdresseDoppelbuchung.Click
        Try
            ' The result replaces FIMANDatenbank.GSQLServer, the connection every later read
            ' and write in this form passes on. The INI values are read only after the call
            ' returns, so they reflect what was stored there by then.
            FIMANDatenbank.GSQLServer = Draveno_Datenbank_oeffnen(True, True)
            ' A missing INI entry gives an empty string, which then clears the field.
            Dim Adresse As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            Dim Nummer As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            ' The number goes into Tag and the key text into Text. Code reading the double-entry
            ' address has to take them from those two places.
            TxtAdresseSchluesselDoppelbuchung.Tag = Nummer
            TxtAdresseSchluesselDoppelbuchung.Text = Adresse
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Command1_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    ''' <summary>
    ''' Rebuilds the template list on request, for example after templates were changed elsewhere.
    ''' </summary>
    Private Sub BtnRefreshVorbuchen_Click(sender As Object, e As EventArgs) Handles BtnRefreshVorbuchen.Click
        Vorbuchen_auflisten()
    End Sub

    Private Sub TxtBeleg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBeleg.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtBetrag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBetrag.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtText1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtText1.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtText2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtText2.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub TxtText3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtText3.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub LvLetzteBuchungen_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvLetzteBuchungen.DrawColumnHeader

    End Sub

    Private Sub LvDatumsBuchungen_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvDatumsBuchungen.DrawColumnHeader

    End Sub

    Private Sub LvLetzteBuchungen_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvLetzteBuchungen.DrawItem

    End Sub

    Private Sub LvLetzteBuchungen_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvLetzteBuchungen.DrawSubItem

    End Sub


    Private Sub LvDatumsBuchungen_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvDatumsBuchungen.DrawSubItem

    End Sub

    Private Sub LvDatumsBuchungen_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvDatumsBuchungen.DrawItem

    End Sub


    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click
        Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)
    End Sub

    Private Sub LbZwischengespeichert_Click(sender As Object, e As EventArgs) Handles LbZwischengespeichert.Click
        Dim TemporaereBuchungsID As Integer
        TemporaereBuchungsID = Helper.Get_Tag(LbZwischengespeichert)
        Dim Buchung As New FENROLORJournal
        If Buchung.ReadTemporary(TemporaereBuchungsID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            ' The amount is formatted with the stored booking's currency, which is also put into
            ' cboWaehrungEB further down.
            txtBetrag.Text = Helper.Zahlformat(Buchung.BetragEinzelbuchung,, False, Buchung.Waehrung, 2)
            txtBeleg.Text = Buchung.Beleg
            ' Assigning a different date here raises dtpEinzelbuchungen.ValueChanged, so
            ' Lastbuchen_Datum reloads LvDatumsBuchungen for the stored booking's date. An equal
            ' date raises nothing and the list stays as it was.
            dtpEinzelbuchungen.Value = Buchung.Datum
            CboKontoSollErstellung.Text = Buchung.SollKontoEinzelbuchung_Erstellung
            CboKontoSollAusgleich.Text = Buchung.SollKontoEinzelbuchung_Ausgleich
            CboKontoHabenErstellung.Text = Buchung.HabenKontoEinzelbuchung_Erstellung
            CboKontoHabenAusgleich.Text = Buchung.HabenKontoEinzelbuchung_Ausgleich
            txtText1.Text = Buchung.Text1
            txtText2.Text = Buchung.Text2
            txtText3.Text = Buchung.Text3
            ' Only keys above 0 are looked up. Otherwise Text and Tag are both cleared, and Tag
            ' then holds an empty string rather than a number.
            If Buchung.Adresse_Schluessel > 0 Then
                txtAdresseSchluessel.Text = FIMANAdresse.Adresse_Schluessel_ID(Buchung.Adresse_Schluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                txtAdresseSchluessel.Tag = Buchung.Adresse_Schluessel
            Else
                txtAdresseSchluessel.Text = ""
                txtAdresseSchluessel.Tag = ""
            End If
            cboWaehrungEB.Text = Buchung.Waehrung
            ' The delete button becomes visible only after an entry has been read successfully. A
            ' failed read leaves its visibility as it was.
            BtnZwischenspeichernLoeschen.Visible = True
        Else
            FIMANLogging.WriteErrorLog("ERROR", "LbZwischengespeichert_Click", "Die zwischengespeicherte Buchung konnte nicht gelesen werden.")
            Info_Zeile("ERROR", "Die zwischengespeicherte Buchung konnte nicht gelesen werden.", "", False)
        End If
    End Sub

    Private Sub BtnZwischenspeichernLoeschen_Click(sender As Object, e As EventArgs) Handles BtnZwischenspeichernLoeschen.Click
        Try
            Dim TemporaereBuchungsID As Integer
            ' The ID is read again from the list's current selection, not taken from the entry
            ' loaded by LbZwischengespeichert_Click. If the selection has moved since loading, a
            ' different entry is deleted.
            TemporaereBuchungsID = Helper.Get_Tag(LbZwischengespeichert)
            Dim Buchung As New FENROLORJournal
            If Buchung.DeleteTemporary(TemporaereBuchungsID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                ' The list is rebuilt only after a successful delete. On failure it keeps showing
                ' the entry, and the error goes to the log and the info line.
                Zwischengespeichert_auflisten()
            Else
                FIMANLogging.WriteErrorLog("ERROR", "BtnZwischenspeichernLoeschen_Click", "Die zwischengespeicherte Buchung konnte nicht gelöscht werden")
                Info_Zeile("ERROR", "Die zwischengespeicherte Buchung konnte nicht gelöscht werden", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:BtnZwischenspeichernLoeschen_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub CbKostenart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbKostenart.SelectedIndexChanged
        Kostenarten_Objekt_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)
    End Sub

    Private Sub Buchen_Eingabe_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
    End Sub

    ''' <summary>
    ''' The handler is on Click rather than CheckedChanged, so it runs only on user clicks and not
    ''' when a template sets Checked.
    ''' </summary>
    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        SteuerrelevanzAktivieren(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
    End Sub

    ''' <summary>
    ''' Shows the page chosen in MPag_Ansicht again: the last bookings and the preview of that page.
    ''' </summary>
    Private Sub Ansicht_Click(LSQLServer As SQLDatenbank)
        Try
            Lastbuchen_List(GStr_BuchungsJahr, LvLetzteBuchungen, LSQLServer)
            If MPag_Ansicht IsNot Nothing AndAlso MPag_Ansicht.Name = pagDoppelbuchungen.Name Then
                Doppelbuchung_anzeigen()
            Else
                Buchung_Anzeigen()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Ansicht_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Preview of the split booking, one row per Soll and Haben pair, with both sums. The warning
    ''' picture shows while the sums differ.
    ''' </summary>
    Public Sub Doppelbuchung_anzeigen()
        Try
            Dim LStr_Waehrung As String = cboWaehrungDB.Text
            Dim LDou_Summe_Soll As Double = 0
            Dim LDou_Summe_Haben As Double = 0
            For I As Integer = 0 To Combo_S.Count - 1
                Dim LDou_Soll As Double = If(IsNumeric(Betrag_S(I).Text), CDbl(Betrag_S(I).Text), 0)
                Dim LDou_Haben As Double = If(IsNumeric(Betrag_H(I).Text), CDbl(Betrag_H(I).Text), 0)
                LDou_Summe_Soll += LDou_Soll
                LDou_Summe_Haben += LDou_Haben
                List_Buch(I, txtBelegDB.Text.TrimEnd, Format(dtpDoppelbuchungen.Value, "dd.MM"), Combo_S(I).Text.TrimEnd,
                          Combo_H(I).Text.TrimEnd, LDou_Soll, LDou_Haben, Text_3(I).Text.TrimEnd, LStr_Waehrung)
            Next
            LblSummenDarstellenDoppelbuchung.Text = Zahlformat(LDou_Summe_Soll, ZAHLFORMAT_ART.Geldbetrag, False, False, 2) &
                " / " & Zahlformat(LDou_Summe_Haben, ZAHLFORMAT_ART.Geldbetrag, False, False, 2) & " " & LStr_Waehrung
            PicSummenFalschDoppelbuchung.Visible = Math.Round(LDou_Summe_Soll, 2) <> Math.Round(LDou_Summe_Haben, 2)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Doppelbuchung_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the templates of the chosen page (single or split booking), each with its number,
    ''' which Vorbuchen_anzeigen reads back with Get_Tag.
    ''' </summary>
    Public Sub Vorbuchen_auflisten()
        Try
            LbVorbuchen.Items.Clear()
            If MPag_Ansicht IsNot Nothing AndAlso MPag_Ansicht.Name = pagDoppelbuchungen.Name Then
                For Each LVorbuchung As FIMANDoppelVorbuchen In FIMANDoppelVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    LbVorbuchen.Items.Add(New ListBoxItem(LVorbuchung.Bezeichnung, LVorbuchung.NR))
                Next
            Else
                For Each LVorbuchung As FIMANVorbuchen In FIMANVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    LbVorbuchen.Items.Add(New ListBoxItem(LVorbuchung.Bezeichnung, LVorbuchung.NR))
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Vorbuchen_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>Lists the bookings put aside for later, each with its journal number.</summary>
    Public Sub Zwischengespeichert_auflisten()
        Try
            LbZwischengespeichert.Items.Clear()
            For Each LBuchung As FENROLORJournal In FENROLORJournal.ReadListeTemporary(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                LbZwischengespeichert.Items.Add(New ListBoxItem(LBuchung.Datum.ToShortDateString & " " & LBuchung.Text1, LBuchung.ID))
            Next
            BtnZwischenspeichernLoeschen.Visible = False
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Zwischengespeichert_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LbVorbuchen_Click(sender As Object, e As EventArgs) Handles LbVorbuchen.Click
        Vorbuchen_anzeigen()
    End Sub
End Class

Public Class Buchung
    Dim _Art As String
    Sub New()

    End Sub

End Class
End Namespace
