Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports FIMAN.FIBU_Global
Imports FIMAN.PrintListView


Partial Public Class Vorbuchungen_Verwalten
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The main menu is shared, so its mode and title are reapplied whenever this form becomes
    ''' active.
    ''' </summary>
    Private Sub Vorbuchungen_Verwalten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Vorbuchen_SetMode()

        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(
                My.Resources.SpracheRessource.strVorbuchungen,
                Modul.Module_Vorbuchungen,
                True,
                pForm,
                tp)
    End Sub

    Private Sub Vorbuchungen_Verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' These keys must match the ones used when loading the column widths, or saved widths are
        ' not found.
        Call SpaltenBreite_speichern_Tabelle("Vorbuchungen", LvVorbuchen)
        Call SpaltenBreite_speichern_Tabelle("DoppelVorbuchungen", LvDoppelVorbuchen)

        ' This releases the tab slot obtained in Load by TabSteuerung.
        Call TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub Vorbuchen_SetMode()
        Dim FAnsicht As New FIMANAnsicht
        FAnsicht.Titel = "Vorbuchungen"
        FAnsicht.TabStart = True
        FAnsicht.GroupModul = True
        FAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        FAnsicht.GroupAnsichtDrucken = True
        FAnsicht.GroupEditieren = True
        FAnsicht.GroupEditierenNeu = True
        FAnsicht.GroupEditierenHinzufuegen = True

        FAnsicht.GroupAktionen = True
        FAnsicht.GroupAktion1 = True
        FAnsicht.Assistent = True
        FAnsicht.TextAktion1 = "Eingabe-Assistenten"
        FAnsicht.TextNeu = "neue Vorbuchung beginnen"
        FAnsicht.TextHinzufuegen = "Vorbuchung hinzufügen"

        FAnsicht.TextAendern = "bestehende Vorbuchung ändern"
        FAnsicht.TextLoeschen = "bestehende Vorbuchung löschen"

        ' Changing and deleting are offered only in change mode, because both act on the NR held
        ' in MInt_aendern.
        If Not MBoo_AenderungsModus Then
            FAnsicht.GroupEditierenAendern = False
            FAnsicht.GroupEditierenLoeschen = False
        Else
            FAnsicht.GroupEditierenAendern = True
            FAnsicht.GroupEditierenLoeschen = True
        End If
        Hauptmenue_MDIForm.SetMode(FAnsicht)
    End Sub

    Public Sub FarbenFestlegen()
        ' Flackern reduzieren
        Me.DoubleBuffered = True

        Call HintergrundAnpassungForm(Me, FormArt.normal)
        Call SchriftanpassungenAlle(Me, FormArt.normal)

        Call ListViewAnpassung(LvVorbuchen, True, FormArt.normal, False, False, FormName.Block_leer)
        Call ListBoxAnpassung(lbMehrwertsteuerTyp, False, FormArt.normal, BorderStyle.None, FormName.Block_leer)

        Call ListViewAnpassung(LvDoppelVorbuchen, True, FormArt.normal, False, False, FormName.Block_leer)

        Call ComboBoxAnpassung(CboKontoSollErstellung, FormArt.normal, 15)
        Call ComboBoxAnpassung(CboKontoHabenErstellung, FormArt.normal, 15)
        Call ComboBoxAnpassung(CboKontoSollAusgleich, FormArt.normal, 15)
        Call ComboBoxAnpassung(CboKontoHabenAusgleich, FormArt.normal, 15)

        Call ButtonAnpassung(BtnDokumentSave, FormArt.normal, True)
        Call ButtonAnpassung(BtnDokumentAnsehen, FormArt.normal, True)
        Call ButtonAnpassung(BtnLink, FormArt.normal, False)

        Call TabAnpassungen(TabAdresseDokument, FormArt.normal)
        Call TabPageAnpassung(PagBuchungstyp, False, FormArt.normal)
        Call TabPageAnpassung(PagDokument, False, FormArt.normal)
        Call TabPageAnpassung(PagKostenverteilung, False, FormArt.normal)
        Call TabPageAnpassung(PagSteuern, False, FormArt.normal)

        TpEinzelbuchungen.BackColor = Tablet_Backcolor(FormArt.normal)
        TpDoppelbuchungen.BackColor = Tablet_Backcolor(FormArt.normal)

    End Sub

    Private Sub Vorbuchungen_Verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The tab slot is registered first, so pForm and tp are set before anything else can
            ' fail.
            pForm = TabSteuerung(pForm, Me, tp)

            Call OKON()

            ' The keys match the ones used when saving the column widths on closing.
            Call SpaltenBreite_laden_Tabelle("Vorbuchungen", LvVorbuchen)
            Call SpaltenBreite_laden_Tabelle("DoppelVorbuchungen", LvDoppelVorbuchen)

            Call Waehrungen_auflisten()

            Call FIBU_Modul.Kostenarten_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)

            Info_Zeile("INFO", "Vorbuchungen wurden aufgerufen", "", False)

            Text = "Vorbuchen-Liste " & GStr_BuchungsJahr

            ' Values 0 to 3 select Option10 to Option13. Any other value leaves
            ' the options as they are.
            Select Case FIBU_Modul.GInt_Buchungsart_Ist
                Case Is = 0
                    Option10.Checked = True
                Case Is = 1
                    Option11.Checked = True
                Case Is = 2
                    Option12.Checked = True
                Case Is = 3
                    Option13.Checked = True
            End Select


            ' Both option groups use entries 0 to 3 of GT_BuchungsArt, in the current language.
            Option10.Text = FIBU_Global.GT_BuchungsArt(0, FIMANSprache.GInt_Sprache).TEXT
            Option11.Text = FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).TEXT
            Option12.Text = FIBU_Global.GT_BuchungsArt(2, FIMANSprache.GInt_Sprache).TEXT
            Option13.Text = FIBU_Global.GT_BuchungsArt(3, FIMANSprache.GInt_Sprache).TEXT

            Option1D0.Text = FIBU_Global.GT_BuchungsArt(0, FIMANSprache.GInt_Sprache).TEXT
            Option1D1.Text = FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).TEXT
            Option1D2.Text = FIBU_Global.GT_BuchungsArt(2, FIMANSprache.GInt_Sprache).TEXT
            Option1D3.Text = FIBU_Global.GT_BuchungsArt(3, FIMANSprache.GInt_Sprache).TEXT

            CboKontoSollErstellung.Items.Clear()
            CboKontoHabenErstellung.Items.Clear()

            CboKontoSollAusgleich.Items.Clear()
            CboKontoHabenAusgleich.Items.Clear()

            ' Konten zuordnen

            FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, GStr_BuchungsJahr, "", GSQLServer)

            Dim X As Integer
            Dim Z As Integer

            If Not IsNothing(FIMANKontenplan.KontoDB) Then

                ' KontoDB is scanned by class Z (0 to 9) and row X (0 to 330). Progress runs from
                ' 0 to 100 over the classes; for example, Z = 3 gives CInt(100 * 3 / 9) = 33.
                For Z = 0 To 9
                    Call FortschrittsAnzeige(0 + CInt(100 * Z / 9))
                    For X = 0 To 330
                        ' A missing entry is only logged, and the scan continues. Only entries
                        ' with Konto_belegt = 1 are offered.
                        If Not IsNothing(FIMANKontenplan.KontoDB(X, Z)) Then
                            If FIMANKontenplan.KontoDB(X, Z).Konto_belegt = 1 Then
                                ' Konto zuordnen
                                ' Zeile ist belegt
                                CboKontoSollErstellung.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                CboKontoHabenErstellung.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                CboKontoSollAusgleich.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                CboKontoHabenAusgleich.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))

                                cboKontoSoll1.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoSoll2.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoHaben1.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoHaben2.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))

                                cboKontoSoll3.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoSoll4.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoHaben3.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                                cboKontoHaben4.Items.Add(FIBU_Modul.Kontoanzeige(X, Z))
                            End If
                        Else
                            Call Info_Zeile("Warning", "Das Konto (Zeile:" & X.ToString & " / Klasse:" & Z.ToString & " ) kann nicht gelesen werden.", "", False)
                        End If
                    Next
                Next
            Else
                ' nix machen
            End If

            lbMehrwertsteuerTyp.Items.Clear()
            lbMehrwertsteuerTyp.Items.Add("0-ohne")

            ' Entry 0 is "0-ohne" and entry X is tax key X for 1 to 12, so the list index equals
            ' the tax key. That index is what gets saved, and it is -1 if nothing is selected.
            For X = 1 To 12
                lbMehrwertsteuerTyp.Items.Add(Trim(X.ToString) & "-" & Trim(FIMANSteuer.GT_STEUERN(X).TEXT1))
            Next

            Call FIBU_Modul.Vorbuchen_laden()
            Call Vorbuchen_List()

            ' This repeats the reset already done in Vorbuchen_List, so the form always opens
            ' outside change mode.
            MBoo_AenderungsModus = False

            Call cboKategorienSoll.Items.Clear()
            Call cboKategorienHaben.Items.Clear()
            ' Exactly 15 open-item categories (0 to 14) are listed in the same order in both
            ' boxes. The saved value is the SelectedIndex, so it depends on this order.
            For X = 0 To 14
                Call cboKategorienSoll.Items.Add(FIMANOp.Offene_Posten(X).NAME)
                Call cboKategorienHaben.Items.Add(FIMANOp.Offene_Posten(X).NAME)
            Next
            cboKategorienSoll.SelectedIndex = 0
            cboKategorienHaben.SelectedIndex = 0
            Call Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)

            Call FortschrittsAnzeigeOff()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Load", ex, ex.Message, True, True, False)
        End Try
        ' This runs outside the Try block, so it always follows the OKON above, even after an
        ' error.
        Call OKOFF()
    End Sub

    Private Sub Waehrungen_auflisten()
        Try
            ' Both currency boxes are filled by the same routine, so single and split bookings
            ' offer the same currencies.
            Call FIBU_Global.Waehrung_Standard_DM_EUR(cboWaehrungDB)
            Call FIBU_Global.Waehrung_Standard_DM_EUR(cboWaehrungEB)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Waehrungen_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Modul_beenden()
        Close()
    End Sub

    Public Sub EditHinzufuegen()
        ' neue Vorbuchung hinzufügen
        If TcVorbuchungen.SelectedIndex = 0 Then
            Call Vorbuchen_hinzufuegen_Pruefung()
            txtDatum.Focus()
        ElseIf TcVorbuchungen.SelectedIndex = 1 Then
            Call Vorbuchen_hinzufuegen_Pruefung()
            txtDoppelBezeichnung.Focus()
        End If
    End Sub

    Public Sub EditAendern()
        If TcVorbuchungen.SelectedIndex = 0 Then
            ' A change is carried out as a delete followed by a fresh add built from the current
            ' fields. MInt_aendern must still hold the selected NR when the delete runs, so it is
            ' reset to 0 only after both steps.
            If MInt_aendern > 0 And CboKontoSollErstellung.Text <> "" And CboKontoHabenErstellung.Text <> "" And txtBezeichnung.Text <> "" Then
                Call Vorbuchen_loeschen()
                Call Vorbuchen_hinzufuegen_Pruefung()
                Call Vorbuchen_List()
                MInt_aendern = 0
                txtDatum.Focus()
            End If
        ElseIf TcVorbuchungen.SelectedIndex = 1 Then
            ' The split-booking tab uses the same delete-then-add sequence, with MInt_aendern
            ' naming the row on that tab.
            If MInt_aendern > 0 Then
                Call Vorbuchen_loeschen()
                Call Vorbuchen_hinzufuegen_Pruefung()
                Call Vorbuchen_List()
                MInt_aendern = 0
                txtDoppelBezeichnung.Focus()
            End If
        End If
    End Sub

    Private Sub Vorbuchen_List()

        Try

            Dim Anz As Integer

            Dim VorbuchenListe As New List(Of FIMANVorbuchen)
            VorbuchenListe = FIMANVorbuchen.Liste(GSQLServer, GMandant)

            Dim DoppelVorbuchenListe As New List(Of FIMANDoppelVorbuchen)
            DoppelVorbuchenListe = FIMANDoppelVorbuchen.Liste(GSQLServer, GMandant)

            ' Both lists are cleared before refilling, so reloading never duplicates rows.
            LvVorbuchen.Items.Clear()

            For Anz = 0 To VorbuchenListe.Count - 1
                Dim oItem As New ListViewItem(VorbuchenListe(Anz).Bezeichnung)
                oItem.SubItems.Add(VorbuchenListe(Anz).Text1)
                ' Tag holds the record NR, which identifies the row for changing and deleting.
                oItem.Tag = VorbuchenListe(Anz).NR
                LvVorbuchen.Items.Add(oItem)
            Next

            LvDoppelVorbuchen.Items.Clear()
            For Anz = 0 To DoppelVorbuchenListe.Count - 1
                Dim oItem As New ListViewItem(DoppelVorbuchenListe(Anz).Bezeichnung)
                oItem.SubItems.Add(DoppelVorbuchenListe(Anz).Text1)
                oItem.Tag = DoppelVorbuchenListe(Anz).NR
                LvDoppelVorbuchen.Items.Add(oItem)
            Next

            ' Every reload ends change mode, so changing and deleting stay disabled until a row is
            ' selected again.
            MBoo_AenderungsModus = False

            Call Vorbuchen_SetMode()

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Vorbuchen_List", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Vorbuchen_loeschen()
        Try
            If TcVorbuchungen.SelectedIndex = 0 Then
                Dim VorbuchenListe As New FIMANVorbuchen()
                ' The record to remove is identified only by NR, taken from MInt_aendern. The tab
                ' index decides which table it belongs to.
                VorbuchenListe.NR = MInt_aendern
                If Not VorbuchenListe.Delete(GSQLServer, GMandant) Then
                    Call Fehler.Anzeige("Vorbuchen löschen", "Vorbuchen_loeschen", "Die Vorbuchung konnte nicht gelöscht werden.", True, False, False)
                End If
            ElseIf TcVorbuchungen.SelectedIndex = 1 Then
                Dim DoppelVorbuchenListe As New FIMANDoppelVorbuchen()
                DoppelVorbuchenListe.NR = MInt_aendern
                If Not DoppelVorbuchenListe.Delete(GSQLServer, GMandant) Then
                    Call Fehler.Anzeige("Vorbuchen löschen", "DoppelVorbuchen_loeschen", "Die Vorbuchung konnte nicht gelöscht werden.", True, False, False)
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Vorbuchen_loeschen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub EditLoeschen()
        ' bestehende Vorbuchung löschen
        If TcVorbuchungen.SelectedIndex = 0 Then
            ' Without a selected NR (0) nothing is deleted. The fields are cleared only after the
            ' delete and the reload.
            If MInt_aendern > 0 Then
                Call Vorbuchen_loeschen()
                Call Vorbuchen_List()
                MInt_aendern = 0
                Call Felder_loeschen()
            End If
        ElseIf TcVorbuchungen.SelectedIndex = 1 Then
            If MInt_aendern > 0 Then
                Call Vorbuchen_loeschen()
                Call Vorbuchen_List()
                MInt_aendern = 0
                Call Felder_loeschen()
            End If
        End If
    End Sub

    Public Sub AktionEingabeAssistenten()
        ' The assistant is modal, so the lists are reloaded only after it closes, to include
        ' whatever it stored.
        Call Vorbuchungen_Assistent.ShowDialog()
        Call Vorbuchen_List()
        Call Me.Refresh()
    End Sub

    Public Sub AktionDrucken()
        If TcVorbuchungen.SelectedIndex = 0 Then
            ' The print settings are preset before the dialog opens, then read back from it so
            ' that the user's changes are applied.
            Einstellungen_Drucker.Ueberschrift = "einfache Vorbuchungen"
            Einstellungen_Drucker.Landscape = True
            Einstellungen_Drucker.Farbe = Color.LightBlue
            Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.False
            Call Einstellungen_Drucker.ShowDialog()
            Call OKON()
            PrintListView = New PrintListView(LvVorbuchen)
            PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
            PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
            PrintListView.Landscape = Einstellungen_Drucker.Landscape
            PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
            PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
            PrintListView.Preview(Einstellungen_Drucker.Drucker)
            Call OKOFF()
        ElseIf TcVorbuchungen.SelectedIndex = 1 Then
            Einstellungen_Drucker.Ueberschrift = "Doppel-Vorbuchungen"
            Einstellungen_Drucker.Landscape = True
            Einstellungen_Drucker.Farbe = Color.LightBlue
            Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.False
            Call Einstellungen_Drucker.ShowDialog()
            Call OKON()
            PrintListView = New PrintListView(LvDoppelVorbuchen)
            PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
            PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
            PrintListView.Landscape = Einstellungen_Drucker.Landscape
            PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
            PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
            PrintListView.Preview(Einstellungen_Drucker.Drucker)
            Call OKOFF()
        End If
    End Sub

    Public Sub Image7_Click(sender As Object, e As EventArgs)
        ' Assistenten aufrufen
        Call Vorbuchungen_Assistent.ShowDialog()
        Call Vorbuchen_List()
        Call Me.Refresh()
    End Sub

    Private Sub Vorbuchen_hinzufuegen_Pruefung()

        Try

            If TcVorbuchungen.SelectedIndex = 0 Then
                Call OKON()
                ' A single booking is saved only when the debit account, the credit account and
                ' the description are all filled in. Otherwise nothing is stored, and no message
                ' is shown.
                If CboKontoSollErstellung.Text <> "" And CboKontoHabenErstellung.Text <> "" And txtBezeichnung.Text <> "" Then

                    Dim DBetrag As Double
                    DBetrag = ConvertToDouble(txtBetrag.Text)

                    Dim Adresse As Integer

                    Adresse = FIMANAdresse.Adresse_Schluessel_Name(txtAdresseSchluessel)

                    Dim ObjektNr As Integer = Get_Tag(CbObjekt)

                    Dim steuerrel As Boolean = ChkSteuerrelevanz.Checked
                    Dim steuerrelKat As String = CboSteuerrelevanzKategorie.Text
                    ' The creation date is always the current time, not txtDatum. The fields are
                    ' cleared afterwards whatever the outcome.
                    Vorbuchen_Einzel_hinzufuegen(TcVorbuchungen.SelectedIndex, CboKontoSollErstellung.Text, CboKontoHabenErstellung.Text, CboKontoSollAusgleich.Text, CboKontoHabenAusgleich.Text, txtBezeichnung.Text, DBetrag, txtText1.Text, txtText2.Text, txtText3.Text, Now, lbMehrwertsteuerTyp.SelectedIndex, cboKategorienSoll.SelectedIndex, cboKategorienHaben.SelectedIndex, cboWaehrungEB.Text, Adresse, CbKostenart.SelectedIndex, CbAusgabeArt.SelectedIndex, ObjektNr, steuerrel, steuerrelKat)
                    Call Felder_loeschen()
                End If
                Call OKOFF()
            ElseIf TcVorbuchungen.SelectedIndex = 1 Then
                Call OKON()
                ' A split booking needs at least the first debit account or the first credit
                ' account. All other lines may stay empty.
                If (cboKontoSoll1.Text <> "" Or cboKontoHaben1.Text <> "") Then
                    Dim Vorbuchung As New FIMANDoppelVorbuchen()
                    Vorbuchung.Bezeichnung = txtDoppelBezeichnung.Text

                    Vorbuchung.Konto_Soll1 = cboKontoSoll1.Text
                    Vorbuchung.Konto_Soll2 = cboKontoSoll2.Text
                    Vorbuchung.Konto_Soll3 = cboKontoSoll3.Text
                    Vorbuchung.Konto_Soll4 = cboKontoSoll4.Text
                    Vorbuchung.Konto_Soll5 = cboKontoSoll5.Text
                    Vorbuchung.Konto_Soll6 = cboKontoSoll6.Text
                    Vorbuchung.Konto_Soll7 = cboKontoSoll7.Text
                    Vorbuchung.Konto_Soll8 = cboKontoSoll8.Text

                    Vorbuchung.Konto_Haben1 = cboKontoHaben1.Text
                    Vorbuchung.Konto_Haben2 = cboKontoHaben2.Text
                    Vorbuchung.Konto_Haben3 = cboKontoHaben3.Text
                    Vorbuchung.Konto_Haben4 = cboKontoHaben4.Text
                    Vorbuchung.Konto_Haben5 = cboKontoHaben5.Text
                    Vorbuchung.Konto_Haben6 = cboKontoHaben6.Text
                    Vorbuchung.Konto_Haben7 = cboKontoHaben7.Text
                    Vorbuchung.Konto_Haben8 = cboKontoHaben8.Text


                    ' Non-numeric input becomes 0 instead of raising an error. Both checks use the
                    ' current culture, so in a German locale "12,50" is stored as 12.5.
                    If Not IsNumeric(txtBetragSoll1.Text) Then
                        Vorbuchung.Betrag_Soll1 = 0
                    Else
                        Vorbuchung.Betrag_Soll1 = Convert.ToDouble(txtBetragSoll1.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll2.Text) Then
                        Vorbuchung.Betrag_Soll2 = 0
                    Else
                        Vorbuchung.Betrag_Soll2 = Convert.ToDouble(txtBetragSoll2.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll3.Text) Then
                        Vorbuchung.Betrag_Soll3 = 0
                    Else
                        Vorbuchung.Betrag_Soll3 = Convert.ToDouble(txtBetragSoll3.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll4.Text) Then
                        Vorbuchung.Betrag_Soll4 = 0
                    Else
                        Vorbuchung.Betrag_Soll4 = Convert.ToDouble(txtBetragSoll4.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll5.Text) Then
                        Vorbuchung.Betrag_Soll5 = 0
                    Else
                        Vorbuchung.Betrag_Soll5 = Convert.ToDouble(txtBetragSoll5.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll6.Text) Then
                        Vorbuchung.Betrag_Soll6 = 0
                    Else
                        Vorbuchung.Betrag_Soll6 = Convert.ToDouble(txtBetragSoll6.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll7.Text) Then
                        Vorbuchung.Betrag_Soll7 = 0
                    Else
                        Vorbuchung.Betrag_Soll7 = Convert.ToDouble(txtBetragSoll7.Text)
                    End If

                    If Not IsNumeric(txtBetragSoll8.Text) Then
                        Vorbuchung.Betrag_Soll8 = 0
                    Else
                        Vorbuchung.Betrag_Soll8 = Convert.ToDouble(txtBetragSoll8.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben1.Text) Then
                        Vorbuchung.Betrag_Haben1 = 0
                    Else
                        Vorbuchung.Betrag_Haben1 = Convert.ToDouble(txtBetragHaben1.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben2.Text) Then
                        Vorbuchung.Betrag_Haben2 = 0
                    Else
                        Vorbuchung.Betrag_Haben2 = Convert.ToDouble(txtBetragHaben2.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben3.Text) Then
                        Vorbuchung.Betrag_Haben3 = 0
                    Else
                        Vorbuchung.Betrag_Haben3 = Convert.ToDouble(txtBetragHaben3.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben4.Text) Then
                        Vorbuchung.Betrag_Haben4 = 0
                    Else
                        Vorbuchung.Betrag_Haben4 = Convert.ToDouble(txtBetragHaben4.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben5.Text) Then
                        Vorbuchung.Betrag_Haben5 = 0
                    Else
                        Vorbuchung.Betrag_Haben5 = Convert.ToDouble(txtBetragHaben5.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben6.Text) Then
                        Vorbuchung.Betrag_Haben6 = 0
                    Else
                        Vorbuchung.Betrag_Haben6 = Convert.ToDouble(txtBetragHaben6.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben7.Text) Then
                        Vorbuchung.Betrag_Haben7 = 0
                    Else
                        Vorbuchung.Betrag_Haben7 = Convert.ToDouble(txtBetragHaben7.Text)
                    End If

                    If Not IsNumeric(txtBetragHaben8.Text) Then
                        Vorbuchung.Betrag_Haben8 = 0
                    Else
                        Vorbuchung.Betrag_Haben8 = Convert.ToDouble(txtBetragHaben8.Text)
                    End If

                    Vorbuchung.Text1 = txtDoppelText1.Text
                    Vorbuchung.Text2 = txtDoppelText2.Text
                    Vorbuchung.Text31 = txtDoppelText31.Text
                    Vorbuchung.Text32 = txtDoppelText32.Text
                    Vorbuchung.Text33 = txtDoppelText33.Text
                    Vorbuchung.Text34 = txtDoppelText34.Text
                    Vorbuchung.Text35 = txtDoppelText35.Text
                    Vorbuchung.Text36 = txtDoppelText36.Text
                    Vorbuchung.Text37 = txtDoppelText37.Text
                    Vorbuchung.Text38 = txtDoppelText38.Text

                    ' Like the single booking, the date is the time of saving.
                    Vorbuchung.Datum = Now
                    Vorbuchung.Waehrung = cboWaehrungDB.Text
                    Vorbuchung.Adresse_Schluessel = FIMANAdresse.Adresse_Schluessel_Name(txtDoppelAdresseSchluessel)
                    ' Values above 2 are reported, and the global setting itself is reset to 0
                    ' before saving. Every later use in the program then sees 0.
                    If GInt_Buchungsart_Ist > 2 Then
                        MsgBox("Buchungsart_Ist ist zu groß:" & Str(GInt_Buchungsart_Ist))
                        GInt_Buchungsart_Ist = 0
                    End If

                    Vorbuchung.Kontenart_Gliederung_Einfach = GInt_Buchungsart_Ist

                    ' On failure the fields are kept so the input is not lost. They are cleared
                    ' only after a successful save.
                    If Not Vorbuchung.Add(GSQLServer, GMandant) Then
                        Call Fehler.Anzeige("Vorbuchen speichern", "Vorbuchen_hinzufuegen_Pruefung", "Die Vorbuchung konnte nicht gespeichert werden.", True, False, False)
                    Else
                        Call Felder_loeschen2()
                    End If
                End If
                Call OKOFF()
            End If
            ' The lists are reloaded after every attempt, which also switches off change mode.
            Call Vorbuchen_List()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Vorbuchen_hinzufuegen_Pruefung", ex, ex.Message, True, True, False)
        End Try
        ' This runs after the Try block, so the form is repainted even after an error.
        Call Me.Refresh()
    End Sub

    Private Sub Felder_loeschen()
        txtBetrag.Text = ""
        txtText1.Text = ""
        txtText2.Text = ""
        txtText3.Text = ""
        txtDatum.Text = ""
        txtBezeichnung.Text = ""

        CboKontoSollErstellung.Text = ""
        CboKontoHabenErstellung.Text = ""
        ' Resetting to Option10 selects the first booking type.
        Option10.Checked = True

        txtAdresseSchluessel.Text = ""
    End Sub

End Class
