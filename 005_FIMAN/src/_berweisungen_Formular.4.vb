Imports HBCINet
Imports System.ServiceModel
Imports WelbeMex
Imports ObteNix
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    Public Function Ueberweisung_uebernehmen(Ueberweisung As FIMANUeberweisung) As FIMANUeberweisung
        Try
            Ueberweisung.AUFTRAGGEBER_BANK = cboKreditinstitutAuftraggeber.Text
            Ueberweisung.AUFTRAGGEBER_BLZ = txtBLZAuftraggeber.Text
            Ueberweisung.AUFTRAGGEBER_IBAN = cboAuftraggeber_IBAN.Text
            Ueberweisung.AUFTRAGGEBER_BIC = cboAuftraggeber_BIC.Text
            ' .Date drops the time of day. Because of that, the comparison with Now in
            ' ÜberweisungsÜbersichtHBCI_auflisten lists transfers due today.
            Ueberweisung.TERMIN_DATUM = DTPTerminDatum.Value.Date
            Ueberweisung.TERMIN_DATUM_ENDE = FIBU_Modul.GDat_Standard_DauerbuchungsEnde
            Ueberweisung.EMPFAENGER_NAME = txtEmpfaenger.Text
            Ueberweisung.EMPFAENGER_KONTO = txtEmpfaengerKontoNr.Text
            Ueberweisung.EMPFAENGER_BLZ = txtEmpfaengerBLZ.Text
            Ueberweisung.EMPFAENGER_BANK = txtEmpfaengerKreditInstitut.Text
            ' Empty or non-numeric text becomes amount 0 here. On the save path,
            ' Ueberweisung_hinzufuegen has already converted the text and stopped with an error if
            ' that failed.
            If Not IsNumeric(txtBetrag.Text) Then
                Ueberweisung.BETRAG = 0
            Else
                Ueberweisung.BETRAG = Convert.ToDouble(txtBetrag.Text)
            End If

            Ueberweisung.Adresse_Schluessel = FIMANAdresse.Adresse_Schluessel_Name(LbLAdresse)
            Ueberweisung.VERWENDUNGSZWECK1 = txtVerw1.Text
            Ueberweisung.VERWENDUNGSZWECK2 = txtVerw2.Text
            Ueberweisung.VERWENDUNGSZWECK3 = txtVerw3.Text
            Ueberweisung.VERWENDUNGSZWECK4 = txtVerw4.Text
            Ueberweisung.AUFTRAGGEBER_NAME = FIMANStammdaten.T_STAMMDATEN.Name1
            Ueberweisung.AUSFUEHREN_SEPA = chkSEPA.Checked
            Ueberweisung.EMPFAENGER_IBAN = txtEmpfaengerIBAN.Text
            Ueberweisung.EMPFAENGER_BIC = txtEmpfaengerBIC.Text
            Ueberweisung.EMPFAENGER_Zielland = cboEmpfaengerZielland.Text
            Ueberweisung.AUFTRAGGEBER_KONTO = cboKontoAuftraggeber.Text
            Ueberweisung.BELEG = txtBeleg.Text
            Ueberweisung.Konto_Soll_Erstellung = CboKontoSoll_Erstellung.Text
            Ueberweisung.Konto_Haben_Erstellung = CboKontoHaben_Erstellung.Text
            Ueberweisung.BUCHEN = chkBuchungBeiUeberweisungDurchfuehren.Checked
            Ueberweisung.WAEHRUNG = Währung.Text
            ' The list position is stored, not the text. With no selection this is -1.
            Ueberweisung.Kostenart = CbKostenart.SelectedIndex
            Ueberweisung.Ausgabeart = CbAusgabeArt.SelectedIndex
            Ueberweisung.Objekt = Helper.Get_Tag(CbObjekt)
            Ueberweisung.Steuerrelevanz = ChkSteuerrelevanz.Checked
            Ueberweisung.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text
            ' The currency check comes after all fields are copied, so the passed object is still
            ' filled when Nothing is returned.
            If Trim(Ueberweisung.WAEHRUNG) = "" Then
                Agenten_Speak("fehlende Eingabe", "Bitte geben Sie eine Währung ein. Ohne Währung kann keine Überweisung durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
                ' Callers must check for Nothing. Ueberweisung_hinzufuegen2 then saves nothing and
                ' keeps the user's input in the form.
                Return Nothing
            End If
            Ueberweisung.BANKMETHODE = cboVerfahren.Text
            ' Only this checkbox decides whether an execution flag is set. The prefix check sets
            ' at most one flag to True and never resets one, and a method without a known prefix
            ' sets none. "HBCI:" is five characters long, "DTA:" four and "PIN/TAN:" eight.
            If chkTransaktionDurchfuehren.Checked Then

                If LeftS(Ueberweisung.BANKMETHODE, 5) = "HBCI:" Then
                    Ueberweisung.AUSFUEHREN_HBCI = True
                ElseIf LeftS(Ueberweisung.BANKMETHODE, 4) = "DTA:" Then
                    Ueberweisung.AUSFUEHREN_DTA = True
                ElseIf LeftS(Ueberweisung.BANKMETHODE, 8) = "PIN/TAN:" Then
                    Ueberweisung.AUSFUEHREN_PIN = True
                End If
            End If

        Catch ex As Exception
            ' The exception is only reported. The object, filled up to the failing field, is still
            ' returned below rather than Nothing.
            Fehler.Anzeige("ERROR", "Ueberweisung_uebernehmen", ex, ex.Message, True, True, False)
        End Try

        Return Ueberweisung

    End Function

    Public Sub Ueberweisung_loeschen()
        ' Ueberweisungen_loeschen asks first. Only when it deleted the record does it reset the
        ' selected number to 0, rebuild the list and clear the form.
        If MInt_aendern > 0 Then
            Ueberweisungen_loeschen()
        End If
    End Sub

    Public Sub Aktualisieren()
        Select Case MFor_ModulAnzeige
            Case Formular.Ueberweisungsauftrag

            Case Formular.Uebersicht

            Case Formular.DTA

            Case Formular.Kontoauszug
                PanKontoauszug.Visible = True
                ' Builds the month key from the year, " M" and the two-digit month. For example,
                ' the fourth month of year YYYY gives "YYYY M04".
                Dim LStr_Monat As String = Format(Now, "yyyy") + " M" + Format(Now, "MM")
                cboMonat.Text = LStr_Monat
                Monat_auswählen(FIMANDatenbank.GSQLServer)
                PanKontoauszug.BringToFront()
            Case Formular.AnAbmelden
            Case Formular.UeberweisungenAusfuehren
            Case Formular.LetzterAuszug
                LetzterKontoauszugAuswahl_anzeigen()
            Case Formular.Datenbank
            Case Formular.Depotauszug
                DepotauszugAuswahl_anzeigen()
            Case Formular.AssistentAufrufen

        End Select
    End Sub

    Public Sub Ueberweisung_hinzufuegen()
        Try
            Dim LDou_Betrag As Double = Convert.ToDouble(txtBetrag.Text)
            ' An amount equal to the limit is saved without asking. Only larger amounts need a Yes
            ' in the confirmation.
            If LDou_Betrag <= FIMANUeberweisung.GDou_BetragSicherheitsabfrageBanking Then                       'gibt es Grenzen für Überweisungen
                Ueberweisung_hinzufuegen2()
            Else

                Dim LInt_Antwort As Integer = Eingabepruefung_MaxSumme(LDou_Betrag)
                If LInt_Antwort = vbYes Then
                    Ueberweisung_hinzufuegen2()
                End If

            End If
            Me.Refresh()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Ueberweisung_hinzufuegen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Ueberweisung_hinzufuegen2()
        Dim LUeb_NeueÜberweiung As New FIMANUeberweisung
        LUeb_NeueÜberweiung = Ueberweisung_uebernehmen(LUeb_NeueÜberweiung)
        If LUeb_NeueÜberweiung Is Nothing Then
            Exit Sub
        End If
        ' A return of 0 means the record was not stored. The form is left filled so the entry can
        ' be corrected and saved again.
        If LUeb_NeueÜberweiung.EinzelHinzufuegen(GSQLServer, FIMANMandant.GMandant) = 0 Then
            Fehler.Anzeige("Überweisung hinzufügen", "Ueberweisung_hinzufuegen", "Die Überweisung kann nicht gespeichert werden", True, False, False)
        Else
            Ueberweisungen_List(MStr_Sortierung)                            'Liste neu erstellen
            Ueberweisung_neu()
            cboKreditinstitutAuftraggeber.Focus()
        End If
    End Sub

    Public Sub Ueberweisung_neu()                               'leere Überweisung eingeben
        cboKreditinstitutAuftraggeber.Text = ""
        txtBLZAuftraggeber.Text = ""
        cboAuftraggeber_IBAN.Text = ""
        cboAuftraggeber_BIC.Text = ""
        DTPTerminDatum.Value = Now
        txtEmpfaenger.Text = ""
        txtEmpfaengerKontoNr.Text = ""
        txtEmpfaengerBLZ.Text = ""
        txtVerw1.Text = ""
        txtVerw3.Text = ""
        txtVerw2.Text = ""
        txtVerw4.Text = ""
        cboKontoAuftraggeber.Text = ""
        txtEmpfaengerKreditInstitut.Text = ""
        txtBetrag.Text = ""
        txtBeleg.Text = ""
        CboKontoSoll_Erstellung.Text = ""
        CboKontoHaben_Erstellung.Text = ""
        ' New transfers start as SEPA transfers.
        chkSEPA.Checked = True
        txtEmpfaengerIBAN.Text = ""
        txtEmpfaengerBIC.Text = ""
        cboEmpfaengerZielland.Text = ""
        chkBuchungBeiUeberweisungDurchfuehren.Checked = False
        MBoo_AenderungsModus = False
        ' This throws if CbKostenart has no items, so that list must be filled before a new
        ' transfer is started.
        CbKostenart.SelectedIndex = 0
        Überweisungen_Formular_SetMode()

    End Sub

    Private Sub Ueberweisungen_loeschen()                            'Überweisung aus Liste löschen
        Dim LInt_Antwort As Integer = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        If LInt_Antwort = vbYes Then
            ' Record numbers above 0 identify a saved transfer. Only NR is needed to delete it.
            If MInt_aendern > 0 Then
                Try

                    Dim LUeb As New FIMANUeberweisung
                    LUeb.NR = MInt_aendern
                    If LUeb.EinzelLoeschen(GSQLServer, FIMANMandant.GMandant) = False Then
                        Fehler.Anzeige("ERROR", "überweisungen_loeschen", "Der Datensatz konnte nicht gelöscht werden", True, True, False)
                    Else
                        MInt_aendern = 0
                        Ueberweisungen_List(MStr_Sortierung)                            'Liste neu erstellen
                        Ueberweisung_neu()
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "überweisungen_loeschen", ex, ex.Message, True, True, False)
                End Try
            End If
        End If
    End Sub

    Public Sub ÜberweisungsÜbersichtHBCI_auflisten(LStr_UeberweisungsKonto As String)
        Dim LInt_Index As Integer
        Dim LStr_Ueberweisung_Konto As String
        Dim LStr_Ausfuehren As String = ""

        LvDurchzufuehrendeUeberweisungen.Visible = True
        LvDurchzufuehrendeUeberweisungen.Items.Clear()
        Dim LUeb_alleUeberweisungen As New List(Of FIMANUeberweisung)
        LUeb_alleUeberweisungen = FIMANUeberweisung.EinzelListe(GSQLServer, FIMANMandant.GMandant, MStr_Sortierung)

        Dim LInt_Menge As Integer
        If LUeb_alleUeberweisungen.Count > 0 Then
            For LInt_Index = 0 To LUeb_alleUeberweisungen.Count - 1
                ' InStr does a substring test, so an account number contained in a longer one also
                ' matches. A transfer with an empty AUFTRAGGEBER_KONTO matches any non-empty
                ' account string, because InStr returns 1 for an empty search text.
                If InStr(LStr_UeberweisungsKonto, LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_KONTO) > 0 Then 'Auflistung je Konto
                    If LUeb_alleUeberweisungen(LInt_Index).BANKMETHODE <> "" Then
                        ' Cuts off the first five characters, the length of "HBCI:", and trims the
                        ' rest. For example, "HBCI: Giro" gives "Giro", which must equal the
                        ' account chosen in cboKontoAusfuehren.
                        LStr_Ueberweisung_Konto = Trim(RightS(LUeb_alleUeberweisungen(LInt_Index).BANKMETHODE, Len(LUeb_alleUeberweisungen(LInt_Index).BANKMETHODE) - 5))
                        If LStr_Ueberweisung_Konto = Trim(cboKontoAusfuehren.Text) Then
                            ' TERMIN_DATUM is stored without a time of day, so transfers due today
                            ' always pass. Overdue ones from earlier days are listed too; only
                            ' future dates are left out.
                            If Not LUeb_alleUeberweisungen(LInt_Index).TERMIN_DATUM > Now Then      'Ausgabe nur vom Beginn bis Durchführungstag
                                LInt_Menge = LInt_Menge + 1
                                ' Only transfers marked for HBCI get a row.
                                If LUeb_alleUeberweisungen(LInt_Index).AUSFUEHREN_HBCI = True Then
                                    LStr_Ausfuehren = "X"
                                    Dim Item As New ListViewItem(LStr_Ausfuehren)
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_NAME)
                                    ' Only purpose lines one to three are shown, one per line;
                                    ' line four is left out.
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).VERWENDUNGSZWECK1 + Environment.NewLine + LUeb_alleUeberweisungen(LInt_Index).VERWENDUNGSZWECK2 + Environment.NewLine + LUeb_alleUeberweisungen(LInt_Index).VERWENDUNGSZWECK3)
                                    Item.SubItems.Add(Zahlformat(LUeb_alleUeberweisungen(LInt_Index).BETRAG, ZAHLFORMAT_ART.Standard, True, False, 2))
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_NAME)
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_BANK)

                                    ' Both branches fill the same five columns, so the column
                                    ' headers have to fit both layouts. The order for the orderer
                                    ' differs: BLZ comes before the account number, but BIC comes
                                    ' before IBAN.
                                    If LUeb_alleUeberweisungen(LInt_Index).AUSFUEHREN_SEPA = False Then
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_KONTO)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_BLZ)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_BANK)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_BLZ)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_KONTO)
                                    Else
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_IBAN)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_BIC)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).EMPFAENGER_BANK)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_BIC)
                                        Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).AUFTRAGGEBER_IBAN)
                                    End If
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).BELEG)
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).Konto_Soll_Erstellung)
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).Konto_Haben_Erstellung)
                                    ' Jo_ID is the last column in both layouts.
                                    Item.SubItems.Add(LUeb_alleUeberweisungen(LInt_Index).Jo_ID.ToString)       'Kennziffer
                                    Item.ToolTipText = LStr_Ausfuehren
                                    LvDurchzufuehrendeUeberweisungen.Items.Add(Item)
                                Else
                                    LStr_Ausfuehren = ""
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        DTPicker2.Value = Now
    End Sub

    Public Sub Kennwort_HBCI_abfragen()
        ' The connection panel stays in front until the password flag is set. Once the flag is
        ' set, the panel is hidden.
        If MBoo_Kennwort_HBCI_abgefragt = False Then
            PanVerbindungAufbauen.Visible = True
            PanVerbindungAufbauen.BringToFront()
        Else
            PanVerbindungAufbauen.Visible = False
        End If
    End Sub

    Public Sub Konten_auflisten(LSQLServer As SQLDatenbank)
        Dim LInt_Spalte As Integer
        Dim LInt_Zeile As Integer
        Dim LInt_Menge As Integer
        Try
            'Alle Kontenarten auflisten und Bankbezeichnung in Überweisungen-Formular übertragen
            CboKontoSoll_Erstellung.Items.Clear()                                'Alle Buchungsfelder löschen
            CboKontoHaben_Erstellung.Items.Clear()
            cboKontoAusfuehren.Items.Clear()
            cboKonto.Items.Clear()
            CbBankverbindung_letzterKontoauszug.Items.Clear()
            CboBankkonten.Items.Clear()
            LvKontouebersicht.Items.Clear()
            cboKreditinstitutAuftraggeber.Items.Clear()
            Info_Zeile("INFO", "Die Konten werden aufgelistet.", "", False)

            FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", LSQLServer)
            If Not IsNothing(FIMANKontenplan.KontoDB) Then
                ' The chart of accounts is read as a grid of 10 columns (0 to 9) by 331 rows (0 to
                ' 330). Progress rises per column: column 3 gives CInt(100 * 3 / 9) = 33, and
                ' column 9 gives 100.
                For LInt_Spalte = 0 To 9
                    FortschrittsAnzeige(0 + CInt(100 * LInt_Spalte / 9))
                    For LInt_Zeile = 0 To 330
                        ' Each cell has its own Try, so a faulty entry is reported and the scan
                        ' continues with the next cell. Every failing cell brings its own message.
                        Try
                            If FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Konto_belegt = CSho_KONTOBELEGT Then
                                'hier Auflistung der Konten, um sie in Ausführung Soll/Auszug einzutragen
                                CboKontoSoll_Erstellung.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Spalte))
                                CboKontoHaben_Erstellung.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Spalte))

                                ' Only accounts with a bank code whose numeric value is above 0
                                ' count as bank accounts. Val reads "0" or non-numeric text as 0.
                                If Val(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BLZ) > 0 Then           'Daten Kreditinstitut
                                    cboKreditinstitutAuftraggeber.Items.Add(New ListBoxItem(Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Bank), FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Nummer))
                                    If FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI Then                  'Wenn Feld = ja, dann für HBCIKonten vorbereiten
                                        ' An HBCI account needs a non-empty HBCI text. The same
                                        ' trimmed text becomes the entry in all four account lists
                                        ' and the first column of the overview.
                                        If Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text) <> "" Then
                                            cboKontoAusfuehren.Items.Add(Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text))
                                            cboKonto.Items.Add(Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text))
                                            CbBankverbindung_letzterKontoauszug.Items.Add(Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text))
                                            CboBankkonten.Items.Add(Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text))
                                            LInt_Menge = LInt_Menge + 1
                                            Dim LCur_Kontostand As String = ""
                                            ' The outstanding transfers (the same for every account) are listed once; the balance is the
                                            ' one stored under this account's number, as Str text.
                                            If LInt_Menge = 1 Then KontoAbfrage(LwAusstehendeUeberweisungen, 1, MStr_Sortierung)
                                            Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen(1, FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Nummer)
                                            LCur_Kontostand = Helper.Zahlformat(Val(GSI_HBCI_HKKAZ_Summe_neu.Text), ZAHLFORMAT_ART.Komma2, True, False, 2)

                                            Try
                                                Dim Item As New ListViewItem(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text)
                                                Item.SubItems.Add(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BLZ)
                                                Item.SubItems.Add(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Kontonummer)
                                                Item.SubItems.Add(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BIC)
                                                Item.SubItems.Add(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).IBAN)
                                                Item.SubItems.Add(LCur_Kontostand)
                                                Item.ToolTipText = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).BankingHBCI_Text
                                                LvKontouebersicht.Items.Add(Item)

                                            Catch ex As Exception
                                                Fehler.Anzeige("ERROR", "Konten_auflisten3", ex, ex.Message, True, True, False)
                                            End Try
                                        End If

                                    End If

                                End If

                            End If
                        Catch ex As Exception        'wenn Konto noch nicht definiert
                            Fehler.Anzeige("ERROR", "Konten_auflisten2", ex, ex.Message, True, True, False)
                        End Try
                    Next
                Next

            Else

            End If

            ' The first entry is selected only when there is one, because setting SelectedIndex to
            ' 0 on an empty list throws.
            If cboKontoAusfuehren.Items.Count > 0 Then
                cboKontoAusfuehren.SelectedIndex = 0
            End If
            If cboKonto.Items.Count > 0 Then
                cboKonto.SelectedIndex = 0
            End If
            If CbBankverbindung_letzterKontoauszug.Items.Count > 0 Then
                CbBankverbindung_letzterKontoauszug.SelectedIndex = 0
            End If
            If CboBankkonten.Items.Count > 0 Then
                CboBankkonten.SelectedIndex = 0
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Konten_auflisten", ex, ex.Message, True, True, False)
        End Try
        ' This stays outside the Try so the progress display is switched off after an error as
        ' well.
        FortschrittsAnzeigeOff()
    End Sub


    Private Sub cmbContacts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBankverbindung.SelectedIndexChanged

        Form_Reload()

    End Sub

    Private Sub SmartNetButton1_Click(sender As Object, e As EventArgs) Handles btnDiensteBankkontenVerwalten.Click
        Fenster_ausschalten()
        ' Only in this program version are accounts managed and the lists reloaded. Otherwise only
        ' Fenster_ausschalten runs.
        If FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then
            BankKonten_verwalten()
            Konten_auflisten(FIMANDatenbank.GSQLServer)
        End If
    End Sub

    Public Sub BankKonten_verwalten()
    End Sub

    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles btnDiensteAktualisieren.Click
        UpdateGUI()
    End Sub

    Private Sub mnuKontakteVerwaltung_Click(sender As Object, e As EventArgs) Handles btnDiensteVerwaltung.Click
        Kontakte_verwalten()
    End Sub

    Public Sub Kontakte_verwalten()
        Fenster_ausschalten()
        Try
            KI.Chat_Eingabe("ddbackontakte")
            PopulateContacts()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "mnuKontakte_Verwaltung_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub mnuNeuerKontakt_Click(sender As Object, e As EventArgs) Handles btnDiensteNeuerKontakt.Click
        mnuNeuerKontakt_Click()
    End Sub
    Private Sub Modul_Name_Menue9_Click(sender As Object, e As EventArgs) Handles btnDiensteDatenbank.Click
        Überweisungen_Datenbanken_öffnen(False, True, FIMANDatenbank.GSQLServer, LvProtokoll, False)

    End Sub

    Private Sub Modul_Name_Menue5_Click(sender As Object, e As EventArgs) Handles btnDiensteDrucken.Click
        Noch_Nicht_Planung("Überweisungen können noch nicht gedruckt werden")

    End Sub

    Private Sub Modul_Name_Menue6_Click(sender As Object, e As EventArgs) Handles btnDiensteDruckereinrichtung.Click
        Noch_Nicht_Planung("Druckereinrichtung geht noch nicht")
    End Sub

    Private Sub HBCI_Sprache1_Click(sender As Object, e As EventArgs) Handles HBCI_Sprache1.Click
        MInt_HBCI_Sprache = 1
        ' The number is cast straight to BACDialogLanguages and kept in MInt_HBCI_Sprache. Both
        ' must use the same value in each menu handler.
        BAC.Language = CType(1, BankingApplicationComponents.BACDialogLanguages)
    End Sub

    Private Sub HBCI_Sprache0_Click(sender As Object, e As EventArgs) Handles HBCI_Sprache0.Click
        MInt_HBCI_Sprache = 0
        BAC.Language = CType(0, BankingApplicationComponents.BACDialogLanguages)
    End Sub

    Private Sub HBCI_Sprache2_Click(sender As Object, e As EventArgs) Handles HBCI_Sprache2.Click
        MInt_HBCI_Sprache = 2
        BAC.Language = CType(2, BankingApplicationComponents.BACDialogLanguages)
    End Sub

    Private Sub HBCI_Sprache3_Click(sender As Object, e As EventArgs) Handles HBCI_Sprache3.Click
        MInt_HBCI_Sprache = 3
        BAC.Language = CType(3, BankingApplicationComponents.BACDialogLanguages)
    End Sub

    Private Sub cmbAccounts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbKontonummer.SelectedIndexChanged
        Try
            Dim sepa As Boolean = False
            ' An account is selected for a contact, so contacts are loaded first when none is set.
            If BAC.Contact Is Nothing Then
                PopulateContacts()
            End If

            ' -1 means no account is selected. The customer ID is then cleared, which disables
            ' btnBeginDialog below.
            If CbKontonummer.SelectedIndex <> -1 Then
                BAC.SelectAccount(BAC.Contact, CbKontonummer.SelectedIndex)
                txtCustomerID.Text = BAC.CustomerID
                sepa = CType(BAC.Account, BankingApplicationComponents.IBACAccount1).IsSepa()
            Else
                txtCustomerID.Text = ""
            End If

            If txtCustomerID.Text = "" Then
                btnBeginDialog.Enabled = False
                Info_Zeile("ERROR", "Die Kunden-ID fehlt !!!", "", False)
            Else
                btnBeginDialog.Enabled = True
            End If

            If sepa Then
                txtBIC.Text = CType(BAC.Account, BankingApplicationComponents.IBACAccount1).BIC
                txtIBAN.Text = CType(BAC.Account, BankingApplicationComponents.IBACAccount1).IBAN
            End If

            ' For non-SEPA accounts the fields are hidden, but their earlier BIC and IBAN text
            ' stays in place.
            txtBIC.Visible = sepa
            txtIBAN.Visible = sepa
            lblIBAN.Visible = sepa
            lblBIC.Visible = sepa
            lblSepa.Visible = sepa

            ' This has its own Try, so a failure here is reported separately and the account data
            ' set above stays in place.
            Try

                Dim LStr_KontaktName = Ueberweisungs_Modul.Kontakt_ermitteln()
                Dim LInt_Index As Integer = 1
                Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen(LInt_Index, LStr_KontaktName)

                DatumVonBis_Setzen()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Überweisungen_Formular_Load2", ex, ex.Message, True, True, False)
            End Try

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "cmbAccounts_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Class
