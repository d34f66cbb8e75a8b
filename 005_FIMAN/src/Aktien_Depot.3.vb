Imports ObteNix.DataGridViewListBox
Imports FIMANFassade

Partial Public Class Aktien_Depot
    Inherits System.Windows.Forms.Form

    Dim tp As New TabPage(My.Resources.SpracheRessource.strDepotverwaltung)

    'für die Darstellung der Listview

    Dim PrintListView As New PrintListView
    '+++Ausgelagert für die Depothistory
    Private MBoo_Berechnung_laeuft As Boolean = False

    Dim MBoo_AenderungsModus As Boolean = False
    Dim MBoo_HinzufuegenModus As Boolean = False

    ''' <summary>
    ''' Read once when the form is created, so currencies added later count only after the form is
    ''' recreated.
    ''' </summary>
    Dim MStr_WaehrungsListe As List(Of String) = FIMANAktienName.Waehrungen_ermitteln(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
    Dim MStr_Sortierung As String = Konstanten.DepotSortierung_Standard

#Disable Warning BC40000 ' Typ oder Element ist veraltet
    Public Sub Depot_Aendern()
        Try
            Dim LInt_Index As Integer = Helper.Get_Tag(LvAktien)
            ' Nothing happens without a selected entry whose index is positive, and no message is
            ' shown.
            If LInt_Index > 0 Then
                Try
                    ' A currency is required. Without one the change is refused before any value
                    ' is read.
                    If Helper.Trim(txtWaehrung.Text) = "" Then
                        HelperModul.Info_Zeile("Info", "Bitte eine Währung angeben", "", False)
                        Exit Sub
                    End If

                    Dim AktienDepot As New FIMANAktienDepot
                    AktienDepot.NR = LInt_Index
                    AktienDepot.Aktienfirma = TxtGesellschaft.Text
                    AktienDepot.WKN = AktieWKN.Text
                    AktienDepot.ISIN = AktieISIN.Text
                    AktienDepot.Kuerzel = AktieKUERZEL.Text
                    AktienDepot.Vermittler = txtBank.Text
                    AktienDepot.Ausgabekurs = ConvertToDouble(txtKaufkurs.Text)
                    ' An empty current price leaves KurswertHeute unset. Adding instead converts
                    ' the field even when it is empty.
                    If Trim(txtAktuellerKurs.Text) <> "" Then AktienDepot.KurswertHeute = ConvertToDouble(txtAktuellerKurs.Text)
                    AktienDepot.Kaufdatum = DTPickerKaufdatum.Value.ToOADate()
                    AktienDepot.Anzahl = ConvertToDouble(txtAnzahl.Text)
                    AktienDepot.KursdatumHeute = DTPickerHeute.Value.ToOADate()
                    AktienDepot.EK_PAUSCH = ConvertToDouble(txtPauschalGebuehr.Text)
                    AktienDepot.EK_PROZENT = ConvertToDouble(txtProvision.Text)
                    AktienDepot.EK_CLEARING = ConvertToDouble(txtClearing.Text)
                    AktienDepot.EK_COURTAGE = ConvertToDouble(txtCourtage.Text)
                    AktienDepot.VK_PAUSCH = ConvertToDouble(Text19.Text)
                    AktienDepot.VK_PROZENT = ConvertToDouble(Text110.Text)
                    AktienDepot.VK_CLEARING = ConvertToDouble(Text111.Text)
                    AktienDepot.VK_COURTAGE = ConvertToDouble(Text112.Text)
                    AktienDepot.VK_ZIEL = ConvertToDouble(txtVerkaufsziel.Text)
                    AktienDepot.EK_LIMIT = ConvertToDouble(txtKaufLimit.Text)
                    AktienDepot.STOOP_LIMIT = ConvertToDouble(txtStopLimit.Text)
                    AktienDepot.BERECHNEN_UNTERDRÜCKEN = chkBerechnungImDepotNichtAktivieren.Checked
                    ' Combo positions are stored as numbers, so the order of combo entries must
                    ' match the stored codes.
                    AktienDepot.AKTIEN_ART = Combo4.SelectedIndex
                    AktienDepot.DEPOT_NUMMER = Combo5.SelectedIndex
                    AktienDepot.WertIstVerkauft = chkWertIstVerkauft.Checked
                    AktienDepot.Verkaufspreis = ConvertToDouble(Text2.Text)
                    AktienDepot.WAEHRUNG = FIMANDatenbank.LaengenPrüfung(txtWaehrung.Text, 3)
                    AktienDepot.Splittingfaktor = ConvertToDouble(lbSplittingfaktor.Text)

                    ' Change uses the global connection, unlike adding and deleting, which use the
                    ' one passed in.
                    If AktienDepot.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                        ' On success the input fields are cleared and the list is rebuilt, so the
                        ' change shows in the totals.
                        Depot_Neu()
                        Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung)
                    Else
                        Agenten_Speak("Depot ändern", "Fehler beim Depot ändern", True, True, AgentenSpeakIcons.NotOK)
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "AKTIEN_Aendern", ex, ex.Message, True, True, False)
                End Try
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_Aendern", ex, ex.Message, True, True, False)
        End Try
    End Sub
#Enable Warning BC40000 ' Typ oder Element ist veraltet

    ''' <summary>
    ''' Clears the name, price, quantity, fee, target, stop, currency and sale fields (sale price,
    ''' sold mark). Buy limit, identifiers, dates, combos and the other checkboxes keep their values.
    ''' Then the input area is shown in add mode.
    ''' </summary>
    Public Sub Depot_Neu()

        TxtGesellschaft.Text = ""
        txtBank.Text = ""
        txtKaufkurs.Text = ""
        txtAktuellerKurs.Text = ""
        txtAnzahl.Text = ""
        txtPauschalGebuehr.Text = ""
        txtProvision.Text = ""
        txtClearing.Text = ""
        txtCourtage.Text = ""
        Text19.Text = ""
        Text110.Text = ""
        Text111.Text = ""
        Text112.Text = ""
        txtVerkaufsziel.Text = ""
        txtStopLimit.Text = ""
        txtWaehrung.Text = ""
        Text2.Text = ""
        chkWertIstVerkauft.Checked = False

        Tabelle_darstellen(True, True, False)
    End Sub

    Public Sub Depot_Uebersicht()
        DepotUebersicht_anzeigen()
        AktienDepotWerte_auflisten(Aktien_Depot_Limits.chaDepotuebersicht, Aktien_Depot_Limits.LvZusammenfassung, Aktien_Depot_Limits.LvLimits, Aktien_Depot_Limits.tcAuflistungen, True, 1)
    End Sub

    Private Sub Image10_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, MStr_Sortierung)
    End Sub

    Private Sub Combo2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The list is rebuilt only after it has been flagged as loaded, so combo changes during
        ' setup do not start a listing.
        If MBoo_jetzt_anzeigen Then
            Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung)
        End If
    End Sub

    Private Sub Combo3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If MBoo_jetzt_anzeigen Then
            Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung)
        End If
    End Sub

#Disable Warning BC40000 ' Typ oder Element ist veraltet
    Public Sub Depot_Hinzufügen(LSQLServer As SQLDatenbank)

        Try
            ' An empty company name makes adding do nothing, with no message.
            If TxtGesellschaft.Text <> "" Then

                If Helper.Trim(txtWaehrung.Text) = "" Then
                    HelperModul.Info_Zeile("Info", "Bitte eine Währung angeben", "", False)
                    Exit Sub
                End If

                Dim AktienDepot As New FIMANAktienDepot
                AktienDepot.Aktienfirma = TxtGesellschaft.Text
                AktienDepot.WKN = AktieWKN.Text
                AktienDepot.ISIN = AktieISIN.Text
                AktienDepot.Kuerzel = AktieKUERZEL.Text
                ' NR 0 marks a new record, while Depot_Aendern sends the selected index.
                AktienDepot.NR = 0
                AktienDepot.Vermittler = txtBank.Text
                AktienDepot.Ausgabekurs = ConvertToDouble(txtKaufkurs.Text)
                AktienDepot.KurswertHeute = ConvertToDouble(txtAktuellerKurs.Text)
                AktienDepot.Kaufdatum = DTPickerKaufdatum.Value.ToOADate()
                AktienDepot.Anzahl = ConvertToDouble(txtAnzahl.Text)
                AktienDepot.KursdatumHeute = DTPickerHeute.Value.ToOADate()
                AktienDepot.EK_PAUSCH = ConvertToDouble(txtPauschalGebuehr.Text)
                AktienDepot.EK_PROZENT = ConvertToDouble(txtProvision.Text)
                AktienDepot.EK_CLEARING = ConvertToDouble(txtClearing.Text)
                AktienDepot.EK_COURTAGE = ConvertToDouble(txtCourtage.Text)
                AktienDepot.VK_PAUSCH = ConvertToDouble(Text19.Text)
                AktienDepot.VK_PROZENT = ConvertToDouble(Text110.Text)
                AktienDepot.VK_CLEARING = ConvertToDouble(Text111.Text)
                AktienDepot.VK_COURTAGE = ConvertToDouble(Text112.Text)
                AktienDepot.VK_ZIEL = ConvertToDouble(txtVerkaufsziel.Text)
                AktienDepot.EK_LIMIT = ConvertToDouble(txtKaufLimit.Text)
                AktienDepot.STOOP_LIMIT = ConvertToDouble(txtStopLimit.Text)
                AktienDepot.BERECHNEN_UNTERDRÜCKEN = chkBerechnungImDepotNichtAktivieren.Checked
                AktienDepot.AKTIEN_ART = Combo4.SelectedIndex
                AktienDepot.DEPOT_NUMMER = Combo5.SelectedIndex
                AktienDepot.WertIstVerkauft = chkWertIstVerkauft.Checked
                AktienDepot.Verkaufspreis = ConvertToDouble(Text2.Text)
                AktienDepot.WAEHRUNG = FIMANDatenbank.LaengenPrüfung(txtWaehrung.Text, 3)
                AktienDepot.Splittingfaktor = ConvertToDouble(lbSplittingfaktor.Text)

                If AktienDepot.Add(LSQLServer, FIMANMandant.GMandant) Then
                    Depot_Neu()
                    Auflisten(LSQLServer, True, MStr_Sortierung)
                    Me.Refresh()
                Else
                    Agenten_Speak("Hinzufügen zur Datenbank", "Der Datensatz kann nicht hinzugefügt werden.", True, True, AgentenSpeakIcons.NotOK)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_Hinzufügen", ex, ex.Message, True, True, False)
        End Try
    End Sub
#Enable Warning BC40000 ' Typ oder Element ist veraltet

    Public Sub Depotverwaltung_auflisten(LSQLServer As SQLDatenbank, LStr_Sortierung As String)

        ' Same guard as the combo handlers: no listing until the form is flagged as loaded.
        If MBoo_jetzt_anzeigen Then
            Auflisten(LSQLServer, True, LStr_Sortierung)
        End If
    End Sub

    ''' <summary>
    ''' Deleting removes the value from the history, so the prompt suggests recording a sale
    ''' instead.
    ''' </summary>
    Public Sub Depot_Loeschen(LSQLServer As SQLDatenbank)
        Dim LInt_MsgBox As Integer
        LInt_MsgBox = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? Er steht dann für die History nicht zur Verfügung. Ansonsten wählen Sie den Punkt VERKAUFEN (bei Verkaufspreise), damit der historische Wert bestehen bleibt.", vbYesNo, "Depotwert löschen")
        If LInt_MsgBox = vbYes Then

            Try
                Dim LInt_Index As Integer = Helper.Get_Tag(LvAktien)

                If Depot_loeschen_Datenbank(LInt_Index, LSQLServer) Then
                    Auflisten(LSQLServer, True, MStr_Sortierung)
                    Depot_Neu()
                Else
                    Agenten_Speak("Depot löschen", "Beim Löschen aus dem Depot gab es einen Fehler", True, False, AgentenSpeakIcons.Info)
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Depot_Loeschen", ex, ex.Message, True, True, False)
            End Try
        End If
        ' Focus returns to the company field whether or not the user confirmed.
        TxtGesellschaft.Focus()
    End Sub

    Public Sub Command2_Click()

        Dim LInt_Wahl As Integer
        LInt_Wahl = cboDepotNummer.SelectedIndex
        Export_Dateien(LInt_Wahl)
    End Sub

    Public Sub Command6_Click()

        Aktien_Depot_Entwicklung.Show()
        ' The depot is selected after Show, so the opened form starts on the same depot as this
        ' one.
        Aktien_Depot_Entwicklung.cboDepotNummer.SelectedIndex = cboDepotNummer.SelectedIndex
    End Sub

    Public Sub Command14_Click()

        Aktien_Depot_Daueraufträge.Show()
        HelperModul.Vordergrund(Aktien_Depot_Daueraufträge)
    End Sub

    Public Sub Einstellungen_aufrufen()

        ServiceEinstellungen()
    End Sub

    Public Sub Texte_Anzeigen_AktienDepot_Datenbank()

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database and fills per-currency totals. The sort order passed in
    ''' becomes the form's current order.
    ''' </summary>
    Public Sub Auflisten(LSQLServer As SQLDatenbank, LBoo_SummenDarstellung As Boolean, LStr_Sortierung As String, Optional LBoo_aktive_berechnen As Boolean = False)
        Dim LInt_Index, LInt_Index2 As Integer
        Dim Ldbl_aktueller_kurs As Double
        Dim Ldbl_summe_Ek_vk_Verkaufstagen As Double
        Dim LInt_Zeile As Integer
        Dim Ldbl_Summe_Summen_Kumuliert As Double
        Dim LBoo_aktuelles_Startdatum As Boolean
        Dim Lcol_vk_Pauschal_Kumuliert As Double
        Dim Lcol_vk_Prozent_Kumuliert As Double

        Dim LBoo_EoD As Boolean = chkEoD.Checked 'Boolean über Schalter steuerbar

        'für die Darstellung der Listview
        Dim LInt_Aktienart As Integer
        Dim LInt_Depotnummer As Integer
        Dim LStr_Aktien_System_Datum_Anfang As String = ""
        Dim LStr_Aktien_System_Datum_Ende As String = ""
        Dim LStr_Aktien_System_Datum_Histo As String = ""

        ' VB array bounds are inclusive, so Count+1 gives Count+2 slots; with 3 currencies the
        ' indices run 0 to 4. The size comes from the currency list read once when the form was
        ' built.
        Dim Ldbl_SummeAnzahl(MStr_WaehrungsListe.Count + 1) As Double
        Dim Ldbl_Summe_Kauf_pauschal(MStr_WaehrungsListe.Count + 1) As Double
        Dim Ldbl_Summe_Kauf_prozent(MStr_WaehrungsListe.Count + 1) As Double
        Dim Ldbl_Summe_Kauf_clearing(MStr_WaehrungsListe.Count + 1) As Double
        Dim Ldbl_Summe_Kauf_courtage(MStr_WaehrungsListe.Count + 1) As Double

        ' While this flag is set, AktienKennungen_anzeigen does not look up identifiers, so
        ' filling the fields during listing does not overwrite WKN, ISIN and symbol. It is cleared
        ' after the Try, so it is reset even when listing fails.
        MBoo_Berechnung_laeuft = True
        OKON()

        Tabelle_darstellen(False, False, False)
        HelperModul.Info_Zeile("INFO", "Depotverwaltung auflisten", "", False)

        'für die Darstellung der Listview
        LBoo_aktuelles_Startdatum = False
        Ldbl_summe_Ek_vk_Verkaufstagen = 0
        Ldbl_Summe_Summen_Kumuliert = 0
        Lcol_vk_Pauschal_Kumuliert = 0
        Lcol_vk_Prozent_Kumuliert = 0

        LInt_Zeile = 0
        ' The global buy and sell holdings for indices 0..10 by 0..4 are zeroed first, so totals
        ' from an earlier listing are not carried into this one.
        For LInt_Index = 0 To 4
            For LInt_Index2 = 0 To 10
                GDou_Aktien_Bestand_Kauf(LInt_Index2, LInt_Index) = 0
                GDou_Aktien_Bestand_VerKauf(LInt_Index2, LInt_Index) = 0
            Next LInt_Index2
        Next LInt_Index

        ' When GBoo_Aktien_Anzeige is False, the passed connection is replaced by a newly opened
        ' one, and the rest of this listing uses that one.
        If GBoo_Aktien_Anzeige = False Then
            HelperModul.Info_Zeile("DEBUG", "--- Aktien_Depot:AKTIEN_Datenbank_oeffnen/Auflisten ---", "", False)
            LSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If
        CreateListview()

        'Liste aller anzuzeigenden Positionen in Depot erstellen

        LInt_Depotnummer = cboDepotNummer.SelectedIndex 'alle Depots

        Try

            Dim AktienDepotListe As New List(Of FIMANAktienDepot)
            Dim LBoo_aktuelles_Startdatum2 As Boolean = False

            LvAktien.Items.Clear()
            ' The sort order is stored so later refreshes by timer, menu or combo reuse the last
            ' order chosen.
            MStr_Sortierung = LStr_Sortierung
            AktienDepotListe = FIMANAktienDepot.ReadListe(LInt_Depotnummer, LBoo_aktuelles_Startdatum2, LSQLServer, Help.Waehrung_Nr, FIMANMandant.GMandant, MStr_Sortierung)

            ' With an empty result, only a message is shown. The mode flags, summaries and stored
            ' holdings keep their old values, and the list stays cleared.
            If AktienDepotListe.Count > 0 Then
                OKON()
                For Each Eintrag In AktienDepotListe

                    ' In the summary view every entry is filed under the depot and security type
                    ' chosen in the combos. Otherwise each entry uses its own depot number and
                    ' type 0.
                    If LBoo_SummenDarstellung Then
                        LInt_Depotnummer = cboDepotNummer.SelectedIndex
                        LInt_Aktienart = cboAktienart.SelectedIndex
                    Else
                        LInt_Depotnummer = Eintrag.DEPOT_NUMMER
                        LInt_Aktienart = 0
                    End If

                    ' The same total arrays are passed for every entry, so per-currency sums build
                    ' up across the whole list before Depot_auflisten_Summen writes them.
                    Depot_auflisten_Position(LBoo_SummenDarstellung, LBoo_aktive_berechnen, Ldbl_aktueller_kurs, LInt_Zeile, Ldbl_summe_Ek_vk_Verkaufstagen,
                                         Ldbl_Summe_Summen_Kumuliert, Lcol_vk_Pauschal_Kumuliert, Lcol_vk_Prozent_Kumuliert,
                                         LBoo_aktuelles_Startdatum, LInt_Depotnummer, LInt_Aktienart, Ldbl_SummeAnzahl, Ldbl_Summe_Kauf_pauschal, Ldbl_Summe_Kauf_prozent,
                                         Ldbl_Summe_Kauf_clearing, Ldbl_Summe_Kauf_courtage, Eintrag, MStr_WaehrungsListe, LvAktien, Me)
                Next Eintrag

                'Summe über alle angezeigten Depots zum Schluss nach der letzten Zeile, jedoch vor den Summenzeilen
                LInt_Zeile = LInt_Zeile + 2
                If LBoo_SummenDarstellung Then
                    Depot_auflisten_Summen(LSQLServer, Ldbl_SummeAnzahl, Ldbl_Summe_Kauf_pauschal, Ldbl_Summe_Kauf_prozent, Ldbl_Summe_Kauf_clearing, Ldbl_Summe_Kauf_courtage, MStr_WaehrungsListe, LvAktien)
                End If

                ' After a successful listing, both edit modes are left and the controls are set to
                ' match.
                MBoo_AenderungsModus = False
                MBoo_HinzufuegenModus = False
                SetMode()
                AktienDepotWerte_auflisten(Aktien_Depot_Limits.chaDepotuebersicht, Aktien_Depot_Limits.LvZusammenfassung, Aktien_Depot_Limits.LvLimits, Aktien_Depot_Limits.tcAuflistungen, LBoo_SummenDarstellung, 1)
                ' Holdings are saved only after a listing that found entries.
                Bestände_speichern()
                OKOFF()
            Else
                Agenten_Speak("Depot laden", "Depot konnte nicht geladen werden.", True, True, AgentenSpeakIcons.Info)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_auflisten", ex, ex.Message, True, True, False)
        End Try

        MBoo_Berechnung_laeuft = False
        OKOFF()

    End Sub

#Disable Warning BC40000 ' Typ oder Element ist veraltet
    Private Sub CreateListview()
        Try

            Helper.SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)
            ' This assumes the list has at least 19 columns (0..18). With fewer, the exception is
            ' caught and shown, and the calculation flag is cleared.
            For LInt_Index As Integer = 0 To 18
                LvAktien.Columns(LInt_Index).Name = Depotverwaltung_Standard_Name(LInt_Index)
            Next LInt_Index
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_CreateListview", ex, ex.Message, True, True, False)
            MBoo_Berechnung_laeuft = False
        End Try
    End Sub
#Enable Warning BC40000 ' Typ oder Element ist veraltet

    Public Sub Tabelle_darstellen(LBoo_WerteSichtbar As Boolean, LBoo_HinzufuegenModus As Boolean, LBoo_AenderungsModus As Boolean)
        Select Case LBoo_WerteSichtbar
            Case False
                ' Hidden input area: the list takes the panel height minus 85. Visible: minus 398
                ' (328 + 70), leaving room for the price tabs; a 900 panel gives 815 or 502.
                panAktien.Height = PanDepotverwaltung.Height - 85
                LvAktien.Height = PanDepotverwaltung.Height - 85
            Case True
                panAktien.Height = PanDepotverwaltung.Height - 328 - 70
                LvAktien.Height = PanDepotverwaltung.Height - 328 - 70
        End Select

        MBoo_AenderungsModus = LBoo_AenderungsModus
        MBoo_HinzufuegenModus = LBoo_HinzufuegenModus

        SetMode()

        ' The list is resized again to the panel height, so the panel value set above is the one
        ' that counts.
        LvAktien.Height = panAktien.Height
        panAktien.Refresh()
        LvAktien.Refresh()
        TcPreise.Visible = LBoo_WerteSichtbar
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim LInt_Wahl As Integer
        LInt_Wahl = cboDepotNummer.SelectedIndex
        Export_Dateien(LInt_Wahl)
    End Sub

    Private Sub ServiceDepotWertEntwicklung()
        Aktien_Depot_Entwicklung.Show()
        Aktien_Depot_Entwicklung.cboDepotNummer.SelectedIndex = cboDepotNummer.SelectedIndex
    End Sub

    Private Sub ServiceDauerAuftraege()
        Aktien_Depot_Daueraufträge.Show()
    End Sub

    Private Sub ServiceEinstellungen()

        Einstellungen_Depotverwaltung_aufrufen(FIMANDatenbank.GSQLServer)
        Helper.SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)
    End Sub

    Public Sub Einstellungen_Depotverwaltung_aufrufen(LSQLServer As SQLDatenbank)

        ' The list is rebuilt before the settings open. ServiceEinstellungen then reloads the
        ' stored column widths.
        Auflisten(LSQLServer, True, MStr_Sortierung)

        Aktien_Modul.Einstellungen_Depotverwaltung_aufrufen()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If Trim(TxtGesellschaft.Text) <> "" Then    'wenn es leer ist, brauchen wir nicht prüfen, kann es ja auch nicht sein
            HelperModul.Info_Zeile("DEBUG", "--- Aktien_Depot:AKTIEN_Datenbank_oeffnen/Button9_Click ---", "", False)
            ' This replaces the global connection used by all later listings on this form.
            FIMANDatenbank.GSQLServer = AKTIEN_Datenbank_oeffnen(False, True, ENU_FORMMODULE.AktienKurse_verwalten4, False)
            Aktien_Kurseverwaltung.TxtSuchen.Text = TxtGesellschaft.Text
            KI.Chat_Eingabe("kursverwaltung")
            Aktien_Kurseverwaltung.Aktie_suchen()
            Aktien_Kurseverwaltung.auflisten(FIMANDatenbank.GSQLServer)
        Else
            Agenten_Speak("Kursanzeige", "Es wurde noch kein Wert eingegeben", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Private Sub ToolStripButton1_Click()

        Image3_Click()
    End Sub

    Private Sub ToolStripButton2_Click()

        Image4_Click()
    End Sub

    Private Sub ToolStripButton3_Click()

        Image5_Click()
    End Sub

    Private Sub ToolStripButton4_Click()

        Image6_Click()
    End Sub

    Private Sub ToolStripButton5_Click()

        Depot_drucken()
    End Sub

    Private Sub ToolStripButton7_Click()

        Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, MStr_Sortierung)
    End Sub

#Disable Warning BC40000 ' Typ oder Element ist veraltet
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)

        Dim LInt_Wahl As Integer
        LInt_Wahl = cboDepotNummer.SelectedIndex
        Export_Dateien(LInt_Wahl)
    End Sub
#Enable Warning BC40000 ' Typ oder Element ist veraltet

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs)

        ServiceDepotWertEntwicklung()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs)

        ServiceDauerAuftraege()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs)

        ServiceEinstellungen()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As System.Object, e As System.EventArgs)

        MBoo_aktive_berechnen = False
        Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung, MBoo_aktive_berechnen)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As System.Object, e As System.EventArgs)

        MBoo_aktive_berechnen = True
        Auflisten(FIMANDatenbank.GSQLServer, True, MStr_Sortierung, MBoo_aktive_berechnen)
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Depotverwaltung")
    End Sub

    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click

        KI.Chat_Eingabe("taschenrechner")
    End Sub

    Private Sub ServiceTabelleInZwischenablageKopieren()

        Dim LInt_Zeile As Integer
        Dim LInt_Spalte As Integer
        Dim LStr_Zwischentext As String = ""

        ' The clipboard is emptied first, so it stays empty if building the text fails.
        Clipboard.Clear()

        Try
            Dim LStr_Zeilentext As String
            ' Copies every list item, so 10 rows give 10 lines. Columns run from 1 to Count-2, so
            ' with 19 columns subitems 1 to 17 are copied, and every line starts with a tab.
            For LInt_Zeile = 1 To LvAktien.Items.Count
                LStr_Zeilentext = ""
                For LInt_Spalte = 1 To LvAktien.Columns.Count - 2
                    ' Missing subitems in short rows are skipped without a message.
                    Try
                        LStr_Zeilentext = LStr_Zeilentext + vbTab + LvAktien.Items.Item(LInt_Zeile - 1).SubItems(LInt_Spalte).Text
                    Catch ex As Exception
                    End Try
                Next
                LStr_Zwischentext = LStr_Zwischentext + LStr_Zeilentext + vbCrLf
            Next
            Clipboard.SetText(LStr_Zwischentext)
            Agenten_Speak("Zwischenablage", "Die markierten Werte wurden in die Zwischenablage kopiert.", True, False, AgentenSpeakIcons.Info)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "TabelleInZwischenablageKopierenToolStripMenuItem_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

#Disable Warning BC40002 ' Typ ist für COM-fähig gekennzeichnete API unzugänglich.
    Private Sub TimerUpdate_Darstellung_Tick(sender As Object, e As EventArgs) Handles TimerUpdate_Darstellung.Tick

        Try
            ' Counting happens only while automatic updating is switched on, so the count pauses
            ' when it is off.
            If GBoo_Update_Depotverwaltung = True Then

                MInt_Update_Zaehler += 1
                ' The counter restarts at 0, so with GInt_Update_Zeit = 5 every refresh comes
                ' after 5 ticks.
                If MInt_Update_Zaehler >= GInt_Update_Zeit Then
                    Info_Zeile("INFO", "Die Depotverwaltung wird aktualisiert.", "", False)
                    ' This refresh still depends on the loaded flag checked in
                    ' Depotverwaltung_auflisten.
                    Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, MStr_Sortierung)
                    MInt_Update_Zaehler = 0
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienDepot_TickerUpdateDarstellung", ex, ex.Message, True, True, False)
        End Try

    End Sub
#Enable Warning BC40002 ' Typ ist für COM-fähig gekennzeichnete API unzugänglich.

    Private Sub ServiceSicherungExport()

        Dim LInt_Wahl As Integer
        LInt_Wahl = cboDepotNummer.SelectedIndex
        Export_Dateien(LInt_Wahl)
    End Sub

    Private Sub QItemAktualisieren_MenuItemActivated()

        Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, MStr_Sortierung)
    End Sub

    Private Sub QCombo2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Combo2_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub QCombo3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Combo3_SelectedIndexChanged(sender, e)
    End Sub

#Disable Warning BC40000 ' Typ oder Element ist veraltet
    Private Sub AktienKennungen_anzeigen()
        Dim Cls_Aktiensatz As AktienSatz

        ' Lookup is suppressed while a listing runs, so refilled name fields do not trigger it.
        If MBoo_Berechnung_laeuft = False Then

            Cls_Aktiensatz = AktienKennungen_ermitteln(TxtGesellschaft.Text)
            AktieWKN.Text = Cls_Aktiensatz.WKN
            AktieISIN.Text = Cls_Aktiensatz.ISIN
            AktieKUERZEL.Text = Cls_Aktiensatz.Kuerzel
        End If
    End Sub
#Enable Warning BC40000 ' Typ oder Element ist veraltet

    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

End Class
