#Region "Imports"

Imports FIMAN.FIMANDatenbank
Imports FIMANFassade
Imports HBCINet.Net2003

#End Region

Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills every account and bank list from scratch. Professional editions read the
    ''' chart-of-accounts grid of 10 classes by 331 rows. The Boerse edition reads
    ''' T_ÜberweisungsKonto, which is indexed from 1.
    ''' </summary>
    Public Sub UWDB_Konten_auflisten()
        cboKontoSoll_Erstellung.Items.Clear()
        cboKontoHaben_Erstellung.Items.Clear()
        cboKontoSoll_Ausgleich.Items.Clear()
        cboKontoHaben_Ausgleich.Items.Clear()

        CboDauerbuchungSollErstellung.Items.Clear()
        CboDauerbuchungHabenErstellung.Items.Clear()
        CboDauerbuchungSollAusgleich.Items.Clear()
        CboDauerbuchungHabenAusgleich.Items.Clear()

        CboKreditinstitut.Items.Clear()

        INFO_Zeile("INFO", "Die Konten werden aufgelistet.", "", False)

        Dim buch_klasse, konto_zeile As Integer

        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
            Try
                KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)

                If IsNothing(KontoDB) = False Then
                    For buch_klasse = 0 To 9
                        ' Percentage of classes done: class 0 gives 0, class 3 gives about 33.3,
                        ' class 9 gives 100.
                        FortschrittsAnzeige(0 + (100 * buch_klasse / 9))
                        For konto_zeile = 0 To 330
                            ' An empty slot only logs a warning and the scan goes on, so gaps in
                            ' the grid do not stop the listing.
                            If IsNothing(KontoDB(konto_zeile, buch_klasse)) = True Then
                                INFO_Zeile("WARNING", "Keine Konto-Infos vorhanden (Zeile:" & konto_zeile.ToString & " Klasse:" & buch_klasse.ToString & ")", "", False)
                            Else

                                If IsNothing(KontoDB(konto_zeile, buch_klasse).Konto_belegt) = False Then

                                    ' Only accounts whose Konto_belegt is exactly 1 are offered.
                                    ' Any other value is skipped without a warning.
                                    If KontoDB(konto_zeile, buch_klasse).Konto_belegt = 1 Then 'Konto belegt?
                                        cboKontoSoll_Erstellung.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        cboKontoHaben_Erstellung.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        cboKontoSoll_Ausgleich.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        cboKontoHaben_Ausgleich.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))

                                        CboDauerbuchungSollErstellung.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        CboDauerbuchungHabenErstellung.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        CboDauerbuchungSollAusgleich.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))
                                        CboDauerbuchungHabenAusgleich.Items.Add(Kontoanzeige(konto_zeile, buch_klasse))

                                        If IsNothing(KontoDB(konto_zeile, buch_klasse).BLZ) = False Then
                                            ' Val returns 0 for a blank or non-numeric BLZ, so
                                            ' such accounts stay out of the bank list.
                                            If Val(KontoDB(konto_zeile, buch_klasse).BLZ) > 0 Then
                                                ' The bank handler below compares the selected
                                                ' item's ItemString with KontoDB(...).Nummer to find
                                                ' the account again.
                                                CboKreditinstitut.Items.Add(New ObteNix.ListBoxItem(Trim(KontoDB(konto_zeile, buch_klasse).Bank), KontoDB(konto_zeile, buch_klasse).Nummer))
                                            End If
                                        Else
                                            INFO_Zeile("WARNING", "Keine BLZ vorhanden (Zeile:" & konto_zeile.ToString & " Klasse:" & buch_klasse.ToString & ")", "", False)
                                        End If
                                    End If
                                Else
                                    INFO_Zeile("WARNING", "Keine Konto-Belegt-Kennung vorhanden (Zeile:" & konto_zeile.ToString & " Klasse:" & buch_klasse.ToString & ")", "", False)
                                End If
                            End If
                        Next                                   'Konten
                    Next                                       'Klasse
                    FortschrittsAnzeigeOff()
                Else
                    Agenten_Speak("Kontenplan laden", "Es gibt keine Konten zum Laden für Dauerbuchungen.", True, True, AgentenSpeakIcons.Warning)
                End If 'IsNothing(KontoDB) = false
            Catch ex As Exception
                Anzeige("ERROR", "DauerBuchungen:UWDB_Konten_auflisten1", ex, ex.Message, True, True, False)
            End Try
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then
            Try
                ' A count of 0 skips the loop and asks the user to set up an account first.
                If GInt_ÜberweisungsKonto_Anzahl > 0 Then
                    ' Runs from 1 to the count, matching the 1-based use of T_ÜberweisungsKonto in
                    ' the bank handler.
                    For konto_zeile = 1 To GInt_ÜberweisungsKonto_Anzahl
                        cboKontoSoll_Erstellung.Items.Add(T_ÜberweisungsKonto(konto_zeile).KONTONUMMER)
                        cboKontoHaben_Erstellung.Items.Add(T_ÜberweisungsKonto(konto_zeile).KONTONUMMER)

                        If Val(T_ÜberweisungsKonto(konto_zeile).BLZ) > 0 Then
                            CboKreditinstitut.Items.Add(Trim(T_ÜberweisungsKonto(konto_zeile).BANK))
                        End If
                    Next
                Else
                    Agenten_Speak("Konten", "Es wurden intern noch keine Konten angelegt. Bitte gehen Sie über 'SERVICE/Bankkonten verwalten' und richten mind. ein Konto ein.", True, True, AgentenSpeakIcons.Information)
                End If
            Catch ex As Exception
                Anzeige("ERROR", "DauerBuchungen:UWDB_Konten_auflisten2", ex, ex.Message, True, True, False)
            End Try

        End If

        cboWaehrungUeberweisungPflegen.Items.Clear()
        cboWaehrungUeberweisungPflegen.Items.Add("DEM")
        cboWaehrungUeberweisungPflegen.Items.Add("EUR")
        ' Index 1 is "EUR", so EUR is the default currency.
        cboWaehrungUeberweisungPflegen.SelectedIndex = 1
    End Sub

    Public Sub DauerUeberweisungen_auflisten()
        Dim i As Integer


        LbUeberweisungen.Items.Clear()

        Dim dauerueberweisungsliste As New List(Of FIMANUeberweisung)

        Dim sortierung As String = UeberweisungSortierung_Standard()
        dauerueberweisungsliste = FIMANUeberweisung.DauerListe(GSQLServer, FIMANMandant.GMandant, sortierung)

        If dauerueberweisungsliste.Count > 0 Then
            For i = 0 To dauerueberweisungsliste.Count - 1
                MStr_Dummy = dauerueberweisungsliste(i).EMPFAENGER_NAME & Space(1) & dauerueberweisungsliste(i).VERWENDUNGSZWECK1
                ' The item carries the transfer's NR as its integer value, next to the display
                ' text "name purpose1".
                LbUeberweisungen.Items.Add(New ObteNix.ListBoxItem(MStr_Dummy, ConvertToInteger(CType(dauerueberweisungsliste(i).NR, String))))
            Next i
        End If

        Call Lastbuchen_List(GStr_BuchungsJahr, LvLetzteBuchungen, GSQLServer)

        Me.Refresh()

        ' After listing, only New and Add are shown; Change and Delete stay hidden.
        Call Editieren_anzeigen(True, True, False, False)
    End Sub

    Private Sub Image1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub SSOption10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungTaeglich.Click
        ' The Frist codes are not in interval order. Two-monthly is 7, after yearly at 6, so
        ' readers must map by value rather than compare sizes.
        MInt_Frist = 0
    End Sub

    Private Sub SSOption11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungWoechentlich.Click
        MInt_Frist = 1
    End Sub

    Private Sub SSOption12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchung2Woechentlich.Click
        MInt_Frist = 2
    End Sub

    Private Sub SSOption13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungMonatlich.Click
        MInt_Frist = 3
    End Sub

    Private Sub SSOption17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchung2Monatlich.Click
        MInt_Frist = 7
    End Sub

    Private Sub SSOption14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungVierteljaehrlich.Click
        MInt_Frist = 4
    End Sub

    Private Sub SSOption15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungHalbjaehrlich.Click
        MInt_Frist = 5
    End Sub

    Private Sub SSOption16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDauerbuchungJaehrlich.Click
        MInt_Frist = 6
    End Sub

    Public Sub Module_ausblenden()
        Modul_DauerbuchungPflegen.Visible = False
        Modul_offeneDauerbuchungenMonat.Visible = False
        Modul_offeneDauerbuchungenJahr.Visible = False
        Modul_offeneBuchen.Visible = False
        Modul_UeberweisungPflegen.Visible = False

        PanEditieren.Visible = False

        RpBuchen.Visible = False
    End Sub

    Public Sub Editieren_anzeigen(ByVal LBoo_Neu As Boolean, ByVal LBoo_Hinzufuegen As Boolean, ByVal LBoo_Aendern As Boolean, ByVal LBoo_Loeschen As Boolean)

        PanEditieren.Visible = True

        BtnNeu.Visible = LBoo_Neu
        BtnHinzufuegen.Visible = LBoo_Hinzufuegen
        BtnAendern.Visible = LBoo_Aendern
        BtnLoeschen.Visible = LBoo_Loeschen

    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Help As New AssistentAllgemein

        LFor_Help.ModulName = "Assistent für 'Dauerbuchungen'"
        LFor_Help.ModulVerwendung = "'Dauerbuchungen' verwenden"
        LFor_Help.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Dauerbuchungen'"

        LFor_Help.Info = "Die hier aufgelisteten Buchungen werden automatisch durchgeführt, sobald der Zeitpunkt gekommen ist. Während der Ausführung kann keine Änderung vorgenommen werden. Evtl. Änderungen müssen vorher geplant werden. Die Preise können vorher kalkuliert und hinterlegt werden. Dauerbuchungen sind gleichbleibend und werden in einem bestimmten Rhytmus fällig, d. h. sie wiederholen sich immer wieder (Bsp. Miete, Beiträge, ...). Hier können solche Buchungen eingegeben und verwaltet werden. Es ist zu empfehlen, diese als Verbindlichkeit zu buchen und bedeutet, daß die Buchung stichtagsgenau erfolgt, dann aber die Zahlung über die offenen Verbindlichkeiten abgewickelt wird."
        LFor_Help.OfflineHilfe = "OFFLINE_HILFE_Dauerbuchungen"
        LFor_Help.Show()
        Vordergrund(LFor_Help, VordergrundArt.BringToFront)

        Call Hauptmenue_MDIForm_Refresh()
    End Sub

    Private Sub Option70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option70.Click
        MInt_ZeitRhytmus = 0
    End Sub

    Private Sub Option71_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option71.Click
        MInt_ZeitRhytmus = 1
    End Sub

    Private Sub Option72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option72.Click
        MInt_ZeitRhytmus = 2
    End Sub

    Private Sub Option73_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option73.Click
        MInt_ZeitRhytmus = 3
    End Sub

    Private Sub Option74_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option74.Click
        MInt_ZeitRhytmus = 4
    End Sub

    Private Sub Option75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option75.Click
        MInt_ZeitRhytmus = 5
    End Sub

    Private Sub roCommand3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpfaengerUeberweisung.Click
        ' The address book call's return value replaces GSQLServer. The list, change and delete
        ' calls on this form use that same variable afterwards.
        GSQLServer = Draveno_Datenbank_oeffnen(True, True)
        ' The name is built as last name, a space, then first name. If both are empty, the field
        ' holds a single space.
        txtEmpfaengerName.Text = Auslesen("Draveno_Zwischenspeicher", "Nachname", "", 9) & " " & Auslesen("Draveno_Zwischenspeicher", "Vorname", "", 9)
        txtEmpfaengerAdresseSchluessel.Text = Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
        ' The address record number goes into Tag. The key textbox itself is later passed to
        ' Adresse_Schluessel_Name.
        txtEmpfaengerAdresseSchluessel.Tag = Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
        txtKreditinstitut.Text = Auslesen("Draveno_Zwischenspeicher", "Bank", "", 9)
        txtBLZ.Text = Auslesen("Draveno_Zwischenspeicher", "BLZ", "", 9)
        txtEmpfaengerIBANDB.Text = Auslesen("Draveno_Zwischenspeicher", "iban", "", 9)
        txtEmpfaengerBICDB.Text = Auslesen("Draveno_Zwischenspeicher", "bic", "", 9)
        txtKontoNrEmpfaenger.Text = Auslesen("Draveno_Zwischenspeicher", "Konto", "", 9)
    End Sub


    Private Sub roCommand2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand2.Click
        Try
            Using LFor_BLZ As New BankLeitZahlen

            LFor_BLZ.BootVerzeichnis = BootPfad()
            LFor_BLZ.Server = GSQLServer
            LFor_BLZ.ShowDialog()

            ' Fields change only when the dialog reports a taken-over entry. A cancelled dialog
            ' leaves them as they were.
            If LFor_BLZ.BankLeitZahlen_übernommen = True Then
                txtBLZ.Text = LFor_BLZ.Nummer
                txtKreditinstitut.Text = LFor_BLZ.Bankname
                txtBIC.Text = LFor_BLZ.BIC
            End If
            End Using
        Catch ex As Exception
            Anzeige("ERROR", "DauerBuchungen:roCommand2_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub ImageB1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Image1_Click(sender, e)
    End Sub

    Private Sub DauerUeberweisungen_hinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DauerUeberweisungen_hinzufuegen()
    End Sub

    Private Sub DauerUeberweisungen_aendern()
        ' The overload checks the entries and names missing ones.
        DauerUeberweisungen_aendern(MInt_aendernUW)
    End Sub

    Private Sub DauerUeberweisungen_loeschen()
        Dim LInt_dia As Integer

        LInt_dia = MsgBox("Wollen Sie diese Dauerbuchung wirklich löschen ?", MsgBoxStyle.YesNo, "Dauerbuchung")


        ' 6 is the value MsgBox returns for Yes. Any other answer keeps the record.
        If LInt_dia = 6 Then
            Call DauerUeberweisungen_loeschen(MInt_aendernUW)
        End If
    End Sub

    Private Sub ImageB5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call UWDauerbuchungen_Neu()
    End Sub

    Private Sub DauerUeberweisungen_loeschen(ByVal LInt_aendern As Integer)
        Dim l_DauerUeberweisung As New FIMANUeberweisung
        l_DauerUeberweisung.NR = LInt_aendern
        Dim ergebnis As Boolean = l_DauerUeberweisung.DauerLoeschen(GSQLServer, FIMANMandant.GMandant)

        ' If deletion fails, the form keeps its contents and the list is not reloaded.
        If Not ergebnis Then
            Agenten_Speak("Löschfehler", "Diese Dauer-Überweisung kann nicht gelöscht werden", True, True, AgentenSpeakIcons.Warning)
            Exit Sub
        End If

        ' The form is cleared before the list reloads. DauerUeberweisungen_auflisten then resets
        ' the edit buttons to New and Add.
        Call UWDauerbuchungen_Neu()
        Call DauerUeberweisungen_auflisten()
    End Sub

    Private Sub Combo10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboKreditinstitut.SelectedIndexChanged
        Dim l_Konto_AK, l_Konto_Klasse, Konto_Zeile As Integer
        Dim LPla_Liste As ObteNix.ListBoxItem

        ' Clearing the text or the items leaves SelectedIndex at -1. That case must not scan the
        ' accounts.
        If CboKreditinstitut.SelectedIndex < 0 Then Exit Sub

        LPla_Liste = TryCast(CboKreditinstitut.Items(CboKreditinstitut.SelectedIndex), ObteNix.ListBoxItem)
        Dim temp As String = ""
        If LPla_Liste IsNot Nothing Then temp = LPla_Liste.ItemString
        ' The payer account list is rebuilt on every selection, so accounts from a previously
        ' chosen bank never remain.
        cboKontoAuftraggeber.Items.Clear()

        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
            Try
                cboVerfahren.Visible = True

                For l_Konto_Klasse = 0 To 9
                    FortschrittsAnzeige(0 + (100 * l_Konto_Klasse / 9))

                    For Konto_Zeile = 0 To 330
                        ' All 3310 slots are scanned. Each slot with the same Nummer adds its
                        ' account number. cboVerfahren is cleared on each match, so only the last
                        ' match's banking methods remain.
                        If KontoDB(Konto_Zeile, l_Konto_Klasse) IsNot Nothing AndAlso temp = KontoDB(Konto_Zeile, l_Konto_Klasse).Nummer Then 'Konto selektieren
                            TxtBLZUeberweisung.Text = KontoDB(Konto_Zeile, l_Konto_Klasse).BLZ
                            txtIBAN.Text = KontoDB(Konto_Zeile, l_Konto_Klasse).IBAN
                            txtBIC.Text = KontoDB(Konto_Zeile, l_Konto_Klasse).BIC


                            cboKontoAuftraggeber.Items.Add(KontoDB(Konto_Zeile, l_Konto_Klasse).Kontonummer)
                            If cboKontoAuftraggeber.Items.Count > 0 Then
                                cboKontoAuftraggeber.SelectedIndex = 0
                            End If

                            ' The method texts carry the prefixes "DTA:", "HBCI:" and "PIN/TAN:".
                            ' DauerUeberweisungen_uebernehmen tells the method apart by these
                            ' prefixes.
                            cboVerfahren.Items.Clear()
                            If KontoDB(Konto_Zeile, l_Konto_Klasse).BankingDTA = True Then
                                cboVerfahren.Items.Add("DTA:" & Trim(KontoDB(Konto_Zeile, l_Konto_Klasse).Bank))
                            End If

                            If KontoDB(Konto_Zeile, l_Konto_Klasse).BankingHBCI = True Then
                                cboVerfahren.Items.Add("HBCI:" & Trim(KontoDB(Konto_Zeile, l_Konto_Klasse).BankingHBCI_Text))
                            End If

                            If KontoDB(Konto_Zeile, l_Konto_Klasse).BankingPinTan = True Then
                                cboVerfahren.Items.Add("PIN/TAN:" & Trim(KontoDB(Konto_Zeile, l_Konto_Klasse).Bank))
                            End If

                        End If
                    Next                                   'Konten
                Next                                       'Klasse

                ' The first offered method is preselected, in the order DTA, HBCI, PIN/TAN.
                If cboVerfahren.Items.Count > 0 Then
                    cboVerfahren.SelectedIndex = 0
                End If

                FortschrittsAnzeigeOff()
            Catch ex As Exception
                Anzeige("ERROR", "Dauerbuchungen_SelectedIndexChanged1", ex, ex.Message, True, True, False)
            End Try

        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then
            Try
                Dim l_Kredinstitut As String

                cboVerfahren.Visible = True

                l_Kredinstitut = Trim(CboKreditinstitut.Text)

                For l_Konto_AK = 1 To GInt_ÜberweisungsKonto_Anzahl    '  Konten
                    ' This edition matches by the trimmed bank name text, not by account number.
                    ' Two accounts at the same bank therefore both run this block, and the last
                    ' one wins.
                    If l_Kredinstitut = Trim(T_ÜberweisungsKonto(l_Konto_AK).BANK) Then 'Konto selektieren
                        TxtBLZUeberweisung.Text = T_ÜberweisungsKonto(l_Konto_AK).BLZ
                        txtIBAN.Text = T_ÜberweisungsKonto(l_Konto_AK).IBAN

                        cboKontoAuftraggeber.Text = T_ÜberweisungsKonto(l_Konto_AK).KONTONUMMER
                        ' This also presets the credit account for creation to the internal
                        ' account number.
                        cboKontoHaben_Erstellung.Text = T_ÜberweisungsKonto(l_Konto_AK).Nummer

                        cboVerfahren.Items.Clear()
                        ' KENNUNG3 marks DTA, KENNUNG2 HBCI and KENNUNG1 PIN/TAN. Only the value 1
                        ' counts as enabled.
                        If T_ÜberweisungsKonto(l_Konto_AK).KENNUNG3 = 1 Then
                            cboVerfahren.Items.Add("DTA:" & Trim(T_ÜberweisungsKonto(l_Konto_AK).BANK))
                        End If

                        If T_ÜberweisungsKonto(l_Konto_AK).KENNUNG2 = 1 Then
                            cboVerfahren.Items.Add("HBCI:" & Trim(T_ÜberweisungsKonto(l_Konto_AK).KENNUNG2_TEXT))
                        End If

                        If T_ÜberweisungsKonto(l_Konto_AK).KENNUNG1 = 1 Then
                            cboVerfahren.Items.Add("PIN/TAN:" & Trim(T_ÜberweisungsKonto(l_Konto_AK).BANK))
                        End If
                    End If
                Next                                       'Konten

                If cboVerfahren.Items.Count > 0 Then
                    cboVerfahren.SelectedIndex = 0
                End If
            Catch ex As Exception
                Anzeige("ERROR", "Dauerbuchungen_SelectedIndexChanged2", ex, ex.Message, True, True, False)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Resets the input area for a new standing transfer. Start is today, the end comes from
    ''' GDat_Standard_DauerbuchungsEnde, and the radio choice is monthly.
    ''' </summary>
    Public Sub UWDauerbuchungen_Neu()
        CboKreditinstitut.Text = ""
        cboVerfahren.Text = ""
        cboKontoSoll_Erstellung.Text = ""
        cboKontoHaben_Erstellung.Text = ""
        TxtBLZUeberweisung.Text = ""
        txtIBAN.Text = ""
        txtEmpfaengerName.Text = ""
        txtEmpfaengerAdresseSchluessel.Text = ""
        txtKreditinstitut.Text = ""
        txtKontoNrEmpfaenger.Text = ""
        txtBLZ.Text = ""
        txtBetrag.Text = ""
        txtVerwendungszweck1.Text = ""
        txtVerwendungszweck2.Text = ""
        txtVerwendungszweck3.Text = ""
        cboKontoAuftraggeber.Text = ""
        sevCheck1.Checked = False ' BSP_log
        sevCheck2.Checked = False ' ausführen
        DTPTerminUeberweisung.Value = Now
        DTPTerminUeberweisungEnde.Value = GDat_Standard_DauerbuchungsEnde
        Option73.Checked = True ' monatlich
        MInt_ZeitRhytmus = 3

        CbKostenartUeberweisung.SelectedIndex = 0
        Kostenarten_auflisten(CbKostenartUeberweisung, CbAusgabeArtUeberweisung, CbObjektUeberweisung)
        CboKreditinstitut.Focus()
    End Sub

    ''' <summary>
    ''' Copies the form into the given object and returns it. It returns Nothing when no currency is
    ''' set, and fields copied up to that point stay set on the object.
    ''' </summary>
    Public Function DauerUeberweisungen_uebernehmen(ByVal DUeberweisung As FIMANUeberweisung) As FIMANUeberweisung
        DUeberweisung.AUFTRAGGEBER_BANK = CboKreditinstitut.Text '| Auftraggeber
        DUeberweisung.AUFTRAGGEBER_BLZ = TxtBLZUeberweisung.Text
        DUeberweisung.AUFTRAGGEBER_IBAN = txtIBAN.Text
        DUeberweisung.AUFTRAGGEBER_BIC = txtBIC.Text

        ' The start keeps only the date. The end is stored with the picker's full value.
        DUeberweisung.TERMIN_DATUM = DTPTerminUeberweisung.Value.Date
        DUeberweisung.TERMIN_DATUM_ENDE = DTPTerminUeberweisungEnde.Value

        DUeberweisung.EMPFAENGER_NAME = txtEmpfaengerName.Text
        DUeberweisung.Adresse_Schluessel = FIMANAdresse.Adresse_Schluessel_Name(txtEmpfaengerAdresseSchluessel)
        DUeberweisung.EMPFAENGER_KONTO = txtKontoNrEmpfaenger.Text '| Empfänger
        DUeberweisung.EMPFAENGER_BLZ = txtBLZ.Text '             |
        DUeberweisung.EMPFAENGER_BANK = txtKreditinstitut.Text '|

        If IsNumeric(txtBetrag.Text) = False Then '| Eckdaten
            DUeberweisung.BETRAG = 0
        Else
            DUeberweisung.BETRAG = Convert.ToDouble(txtBetrag.Text)
        End If

        DUeberweisung.VERWENDUNGSZWECK1 = txtVerwendungszweck1.Text
        DUeberweisung.VERWENDUNGSZWECK2 = txtVerwendungszweck2.Text
        DUeberweisung.VERWENDUNGSZWECK3 = txtVerwendungszweck3.Text
        ' The fourth purpose line always repeats the recipient name. Any separate fourth line is
        ' overwritten.
        DUeberweisung.VERWENDUNGSZWECK4 = DUeberweisung.EMPFAENGER_NAME
        DUeberweisung.AUFTRAGGEBER_KONTO = cboKontoAuftraggeber.Text
        DUeberweisung.BELEG = LStrBeleg.Text
        DUeberweisung.Konto_Soll_Erstellung = cboKontoSoll_Erstellung.Text
        DUeberweisung.Konto_Haben_Erstellung = cboKontoHaben_Erstellung.Text
        DUeberweisung.Konto_Soll_Ausgleich = cboKontoSoll_Ausgleich.Text
        DUeberweisung.Konto_Haben_Ausgleich = cboKontoHaben_Ausgleich.Text
        DUeberweisung.BUCHEN = sevCheck1.Checked ' BSP_log / Tabellen ID_number 
        DUeberweisung.WAEHRUNG = cboWaehrungUeberweisungPflegen.Text

        DUeberweisung.AUSFUEHREN_SEPA = chkAusfuehrenAuslandsueberweisungDB.Checked

        DUeberweisung.EMPFAENGER_IBAN = txtEmpfaengerIBANDB.Text
        DUeberweisung.EMPFAENGER_BIC = txtEmpfaengerBICDB.Text
        DUeberweisung.EMPFAENGER_Zielland = ""


        DUeberweisung.ZEIT_RHYMTMUS = MInt_ZeitRhytmus

        DUeberweisung.Kostenart = CbKostenartUeberweisung.SelectedIndex
        DUeberweisung.Ausgabeart = CbAusgabeArtUeberweisung.SelectedIndex
        DUeberweisung.Objekt = Helper.Get_Tag(CbObjektUeberweisung)

        DUeberweisung.NurBuchungsjahr = chkNurBuchungsjahrUeberweisung.Checked

        DUeberweisung.Steuerrelevanz = ChkSteuerrelevanzDU.Checked
        DUeberweisung.SteuerrelevanzKategorie = CboSteuerrelevanzKategorieDU.Text

        If Trim(DUeberweisung.WAEHRUNG) = "" Then
            Agenten_Speak("fehlende Eingabe", "Bitte geben Sie eine Währung ein. Ohne Währung kann keine Überweisung durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
            Return Nothing
        End If

        Dim bankmethode As String = cboVerfahren.Text

        ' Execution flags are only set when sevCheck2 is checked. The method is recognised solely
        ' by the text prefix of cboVerfahren.
        If sevCheck2.Checked = True Then

            If LeftS(bankmethode, 5) = "HBCI:" Then
                DUeberweisung.AUSFUEHREN_HBCI = True
            ElseIf LeftS(bankmethode, 4) = "DTA:" Then
                DUeberweisung.AUSFUEHREN_DTA = True
            ElseIf LeftS(bankmethode, 8) = "PIN/TAN:" Then
                DUeberweisung.AUSFUEHREN_PIN = True
            End If
        End If


        ' The full method text, including the bank or HBCI name after the prefix, is stored.
        DUeberweisung.BANKMETHODE = cboVerfahren.Text

        ' This refill runs only after Kostenart, Ausgabeart and Objekt have been read above.
        Kostenarten_auflisten(CbKostenartUeberweisung, CbAusgabeArtUeberweisung, CbObjektUeberweisung)

        Return DUeberweisung
    End Function

    Public Sub DauerUeberweisungen_aendern(ByVal LInt_aendern As Integer)
        '  Felder überprüfen , ob was eingegeben wurde
        ' As in DauerUeberweisungen_hinzufuegen: IBAN and BIC for a SEPA transfer, otherwise account and BLZ.
        If txtEmpfaengerName.Text <> "" And If(chkAusfuehrenAuslandsueberweisungDB.Checked, txtEmpfaengerIBANDB.Text <> "" And txtEmpfaengerBICDB.Text <> "", txtKontoNrEmpfaenger.Text <> "" And txtBLZ.Text <> "") Then
            Try
                Dim l_DauerUeberweisung As New FIMANUeberweisung
                ' NR is set before copying because DauerUeberweisungen_uebernehmen never touches
                ' NR, and DauerAendern needs it to pick the record.
                l_DauerUeberweisung.NR = LInt_aendern
                l_DauerUeberweisung = Me.DauerUeberweisungen_uebernehmen(l_DauerUeberweisung)
                If l_DauerUeberweisung Is Nothing Then Exit Try
                Dim ergebnis As Boolean = l_DauerUeberweisung.DauerAendern(GSQLServer, FIMANMandant.GMandant)
                ' On failure the inputs stay on screen so the user can correct and retry.
                If Not ergebnis Then
                    Anzeige("Fehler beim Speichern", "DauerUeberweisungen_aendern", "Die Überweisung kann nicht gesichert werden.", True, False, False)
                Else
                    ' The list reloads first and the form clears afterwards, so the saved entry
                    ' shows while the inputs are emptied.
                    Call DauerUeberweisungen_auflisten()
                    Call UWDauerbuchungen_Neu()
                End If
            Catch ex As Exception
                Anzeige("ERROR", "DauerUeberweisungen_aendern", ex, ex.Message, True, True, False)
            End Try
        Else
            Agenten_Speak("fehlende Angaben", "Es fehlen einige Angaben zur Eingabe.", False, True, AgentenSpeakIcons.Information)
        End If

        Me.Refresh()
    End Sub


End Class
