Imports System
Imports System.Reflection
Imports System.Drawing.Drawing2D
Imports BankingApplicationComponents
Imports System.IO.File
Imports System.IO.StreamWriter
Imports System.Deployment.Application
Imports System.Deployment.Internal.CodeSigning
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports HBCINet

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form


    Dim tp As New System.Windows.Forms.TabPage(My.Resources.SpracheRessource.strOnlineBanking)

    ''' <summary>
    ''' 1 lists pending transfers in short form and 0 lists them in full. The short form is the
    ''' default until a menu item changes it.
    ''' </summary>
    Private MInt_Ueberweisungen_darstellen As Integer = 1


    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub


    Private Sub cboKreditinstitutAuftraggeber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKreditinstitutAuftraggeber.SelectedIndexChanged
        Try

            ' Items(SelectedIndex) throws when nothing is selected (index -1). The Catch below
            ' then reports it.
            Dim li_FIBU_HBCI_Konto_Result As ObteNix.ListBoxItem = cboKreditinstitutAuftraggeber.Items(cboKreditinstitutAuftraggeber.SelectedIndex)

            ' ItemString holds the chart-of-accounts number. It is matched against
            ' KontoDB(...).Nummer, not against the bank account number.
            Dim ls_Konto_FIBU_Nummer As String = li_FIBU_HBCI_Konto_Result.ItemString

            'eingerichtete Konten auflisten


            cboKontoAuftraggeber.Items.Clear()
            cboAuftraggeber_IBAN.Items.Clear()
            cboAuftraggeber_BIC.Items.Clear()
            cboVerfahren.Visible = True

            ' The chart is reloaded on every selection, and the previous KontoDB is passed in. A
            ' Nothing result leaves the bank fields as they were, apart from the combos cleared
            ' above.
            FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

            If IsNothing(FIMANKontenplan.KontoDB) = False Then

                ' KontoDB is scanned as a 331 x 10 grid (first index 0-330, second 0-9).
                For Kennzahl2 = 0 To 9
                    For Kennzahl1 = 0 To 330

                        If FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2) IsNot Nothing AndAlso ls_Konto_FIBU_Nummer = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Nummer Then

                            txtBLZAuftraggeber.Text = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BLZ
                            cboAuftraggeber_IBAN.Text = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).IBAN
                            cboAuftraggeber_BIC.Text = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BIC
                            Konto_Nummern_auflisten(cboKontoAuftraggeber)
                            ' The account number is assigned after Konto_Nummern_auflisten has
                            ' refilled the list, because refilling clears the combo's items first.
                            cboKontoAuftraggeber.Text = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Kontonummer

                            IBAN_Nummern_auflisten(cboAuftraggeber_IBAN)
                            BIC_Nummern_auflisten(cboAuftraggeber_BIC)

                            'Überweisungsverfahren anbieten
                            cboVerfahren.Items.Clear()
                            If FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BankingDTA = True Then
                                ' The text before the colon names the method.
                                ' Ueberweisung_anzeigen reads the first characters of the saved
                                ' method text to decide whether to tick
                                ' chkTransaktionDurchfuehren.
                                cboVerfahren.Items.Add("DTA:" & Trim(FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Bank))
                            End If
                            If FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BankingHBCI = True Then
                                cboVerfahren.Items.Add("HBCI:" & Trim(FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BankingHBCI_Text))
                            End If
                            If FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).BankingPinTan = True Then
                                cboVerfahren.Items.Add("PIN/TAN:" & Trim(FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Bank))
                            End If
                            Exit For

                        End If
                    Next
                Next

                ' An account with no banking method enabled leaves cboVerfahren empty and
                ' unselected.
                If cboVerfahren.Items.Count > 0 Then
                    cboVerfahren.SelectedIndex = 0
                End If

            Else
                'Fehler bei erfolgsversuch
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "cboKreditinstitutAuftraggeber_SelectedIndexChanged", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub AusstehendeÜberweisungenKomplettDarstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_Ueberweisungen_darstellen = 0
        Call Ueberweisungen_List(MStr_Sortierung)
    End Sub

    Private Sub AusstehendeÜberweisungenInKurzfassungDarstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_Ueberweisungen_darstellen = 1
        Call Ueberweisungen_List(MStr_Sortierung)
    End Sub
    Public Sub Monat_auswählen(ByVal LSQLServer As SQLDatenbank, ByVal LStr_Kontakt As String, ByVal LStr_Jahr As String, ByVal LInt_Monat_Beginn As Integer, ByVal LInt_Monat_Ende As Integer)
        ' An empty contact does nothing, so neither the statement nor TxtKontoauszug is loaded.
        If LStr_Kontakt <> "" Then

            If Kontoauszug_Laden_Überweisungen(LStr_Kontakt, LStr_Jahr, LInt_Monat_Beginn, LInt_Monat_Ende) Then

            End If
            TxtKontoauszug.Text = HBCI_Daten_laden(1, LStr_Kontakt)

        End If
    End Sub

    Public Sub Monat_auswählen(ByVal LSQLServer As SQLDatenbank)
        Dim LStr_Monat As String
        Dim LInt_Monat_Beginn As Integer
        Dim LInt_Monat_Ende As Integer
        Dim LInt_Monat As Integer
        Dim Lint_Quartal As Integer
        Dim LStr_Jahr As String
        Dim LStr_Mode As String
        Dim LKonto As FIMANKontenplan
        Dim LStr_KontoNummer As String

        ' cboMonat text is read by position: the year is in characters 1-4 and the mode letter is
        ' at 6. The quarter digit, or the two-digit month, starts at 7.
        LStr_Monat = cboMonat.Text
        LStr_Jahr = LeftS(LStr_Monat, 4)

        LStr_Mode = Mid(LStr_Monat, 6, 1)


        Select Case LStr_Mode
            Case "k"  'Kalenderjahr
                LInt_Monat_Beginn = 1
                LInt_Monat_Ende = 12

            Case "Q"
                Lint_Quartal = Val(Mid(LStr_Monat, 7, 1))
                ' A quarter digit maps to three consecutive months. Q3 gives (3-1)*3+1 = 7 to
                ' (3-1)*3+3 = 9. A missing digit makes Val return 0, which yields -2 to 0.
                LInt_Monat_Beginn = (Lint_Quartal - 1) * 3 + 1
                LInt_Monat_Ende = (Lint_Quartal - 1) * 3 + 3

            Case "M"
                LInt_Monat = Val(Mid(LStr_Monat, 7, 2))
                LInt_Monat_Beginn = LInt_Monat
                LInt_Monat_Ende = LInt_Monat

            ' An unknown mode leaves both month bounds at 0.
            Case Else

        End Select
        LKonto = New FIMANKontenplan
        LKonto = HBCIKonto_inKontenplan_suchen(GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), GSQLServer)

        ' Nummer is checked for Nothing before the empty-string test, because comparing with <> ""
        ' alone would not tell the two apart.
        If IsNothing(LKonto.Nummer) = False Then
            If LKonto.Nummer <> "" Then
                LStr_KontoNummer = LKonto.Kontonummer
                lblKontoNummer.Text = LStr_KontoNummer

                Monat_auswählen(LSQLServer, LStr_KontoNummer, LStr_Jahr, LInt_Monat_Beginn, LInt_Monat_Ende)

            End If
        End If

    End Sub

    Private Sub Text4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaenger.KeyPress

        ' InStr finds the typed character inside the forbidden-character list. Replacing it with
        ' Chr(0) keeps it out of the text.
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaengerKontoNr.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaengerBLZ.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaengerKreditInstitut.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBetrag.KeyPress

    End Sub
    ''' <summary>
    ''' Returns the MsgBox result (Yes or No), so the caller decides whether to keep the amount.
    ''' </summary>
    Public Function Eingabepruefung_MaxSumme(ByVal LDou_Betrag As Double) As Integer
        Eingabepruefung_MaxSumme = MsgBox("Der Betrag in Höhe von " & Zahlformat(LDou_Betrag, ZAHLFORMAT_ART.Standard, True, False, 2) & " liegt über der maximalen Überweisungssumme (" & Zahlformat(FIMANUeberweisung.GDou_BetragSicherheitsabfrageBanking, ZAHLFORMAT_ART.Standard, True, False, 2) & "). Soll der Betrag trotzdem übernommen werden ?", vbYesNo, "Sicherheitsabfrage, wegen hohem Betrag")
    End Function

    Private Sub Text7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVerw1.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVerw2.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVerw3.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Text15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVerw4.KeyPress
        If InStr(MCStr_Falsch_Zeichen, e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TimerUpdate_Darstellung_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUpdate_Darstellung.Tick


        ' The counter only advances while online-banking updates are switched on.
        If GBoo_Update_OnlineBanking = True Then
            Try
                MInt_Update_Zaehler += 1
                If MInt_Update_Zaehler >= GInt_Update_Zeit Then

                    Call Info_Zeile("INFO", "Die Überweisungen werden aktualisiert.", "", False)
                    Call Ueberweisungen_List(MStr_Sortierung)
                    ' The counter restarts at 0, so every refresh comes after GInt_Update_Zeit ticks.
                    MInt_Update_Zaehler = 0
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Überweisungen_Formular:TimerUpdateDarstellung_Tick", ex, ex.Message, True, True, False)
            End Try
        End If


    End Sub

    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Noch_Nicht_Planung("Den Assistenten für das Einrichten eines Kontos gibt es noch nicht")
    End Sub

    Private Sub txtEmpfaengerBLZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpfaengerBLZ.LostFocus
        If txtEmpfaengerBLZ.Text.IndexOfAny(MCStr_Falsch_Zeichen.ToCharArray()) >= 0 Then
            txtEmpfaengerBLZ.Text = ""
        End If
    End Sub

    Private Sub txtEmpfaengerBLZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmpfaengerBLZ.TextChanged
        Try
            Dim BLZ As New FIMANBankleitzahlen

            If BLZ.Find(txtEmpfaengerBLZ.Text, GSQLServer.SQLDatenbankFormat, GSQLServer, GMandant) Then
                txtEmpfaengerKreditInstitut.Text = BLZ.bzBezeichnung
                ' Assigning txtEmpfaengerBLZ.Text inside its own TextChanged handler raises this
                ' event again, so Find runs a second time on the value just written.
                txtEmpfaengerBLZ.Text = BLZ.bzBLZ
            Else
                txtEmpfaengerKreditInstitut.Text = ""
                ' A code still being typed (shorter than the 8 digits) stays for further input.
                If txtEmpfaengerBLZ.TextLength >= 8 Then txtEmpfaengerBLZ.Text = ""
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_Formular:txtEmpfaengerBLZ.TextChanged", ex, ex.Message, True, True, False)
        End Try

    End Sub
    Public Sub Ueberweisung_anzeigen(ByVal LInt_Aendern As Integer)

        Dim LStr_Bankmethode As String

        BtnDokumentAnsehen.Visible = False


        Dim LUeberweisung As New FIMANUeberweisung

        ' LInt_Aendern is the transfer's record ID. If reading fails, no field is touched and only
        ' a message is shown.
        If LUeberweisung.EinzelLesen(LInt_Aendern, GSQLServer, GMandant) Then
            cboKreditinstitutAuftraggeber.Text = Trim(LUeberweisung.AUFTRAGGEBER_BANK)
            txtBLZAuftraggeber.Text = Trim(LUeberweisung.AUFTRAGGEBER_BLZ)
            cboAuftraggeber_IBAN.Text = Trim(LUeberweisung.AUFTRAGGEBER_IBAN)
            cboAuftraggeber_BIC.Text = Trim(LUeberweisung.AUFTRAGGEBER_BIC)

            DTPTerminDatum.Value = LUeberweisung.TERMIN_DATUM
            txtEmpfaenger.Text = Trim(LUeberweisung.EMPFAENGER_NAME)
            txtEmpfaengerKontoNr.Text = Trim(LUeberweisung.EMPFAENGER_KONTO)
            txtEmpfaengerBLZ.Text = Trim(LUeberweisung.EMPFAENGER_BLZ)
            txtEmpfaengerKreditInstitut.Text = Trim(LUeberweisung.EMPFAENGER_BANK)
            txtBetrag.Text = Trim(Zahlformat(LUeberweisung.BETRAG, ZAHLFORMAT_ART.Standard, True, False, 2))

            txtVerw1.Text = Trim(LUeberweisung.VERWENDUNGSZWECK1)
            txtVerw2.Text = Trim(LUeberweisung.VERWENDUNGSZWECK2)
            txtVerw3.Text = Trim(LUeberweisung.VERWENDUNGSZWECK3)
            txtVerw4.Text = Trim(LUeberweisung.VERWENDUNGSZWECK4)
            cboKontoAuftraggeber.Text = Trim(LUeberweisung.AUFTRAGGEBER_KONTO)
            txtBeleg.Text = Trim(LUeberweisung.BELEG)
            CboKontoSoll_Erstellung.Text = Trim(LUeberweisung.Konto_Soll_Erstellung)
            CboKontoHaben_Erstellung.Text = Trim(LUeberweisung.Konto_Haben_Erstellung)
            CboKontoSoll_Ausgleich.Text = Trim(LUeberweisung.Konto_Soll_Ausgleich)
            CboKontoHaben_Ausgleich.Text = Trim(LUeberweisung.Konto_Haben_Ausgleich)

            chkBuchungBeiUeberweisungDurchfuehren.Checked = LUeberweisung.BUCHEN
            cboVerfahren.Text = LUeberweisung.BANKMETHODE
            Währung.Text = LUeberweisung.WAEHRUNG

            ' Reset before the prefix checks below, so a transfer loaded earlier cannot leave the
            ' box ticked.
            chkTransaktionDurchfuehren.Checked = False
            LStr_Bankmethode = Trim(cboVerfahren.Text)


            'SEPA
            chkSEPA.Checked = LUeberweisung.AUSFUEHREN_SEPA
            ' The panels are switched from the loaded SEPA flag before the IBAN/BIC fields are
            ' filled.
            SEPA_anzeigen()
            txtEmpfaengerIBAN.Text = Trim(LUeberweisung.EMPFAENGER_IBAN)
            txtEmpfaengerBIC.Text = Trim(LUeberweisung.EMPFAENGER_BIC)
            cboEmpfaengerZielland.Text = Trim(LUeberweisung.EMPFAENGER_Zielland)

            ' SelectedIndex throws ArgumentOutOfRangeException if the stored value exceeds the
            ' list, and there is no Try in this method to catch it.
            CbKostenart.SelectedIndex = LUeberweisung.Kostenart
            CbAusgabeArt.SelectedIndex = LUeberweisung.Ausgabeart

            ChkSteuerrelevanz.Checked = LUeberweisung.Steuerrelevanz
            CboSteuerrelevanzKategorie.Text = LUeberweisung.SteuerrelevanzKategorie


            Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie, LUeberweisung.SteuerrelevanzKategorie)


            Adresse_Schluessel_ID(LUeberweisung.Adresse_Schluessel, LbLAdresse, GSQLServer, GMandant)

            ' Objekt anzeigen

            If CbObjekt.Items.Count > 0 Then
                ' Every item is checked without stopping, so the last item with a matching ID
                ' wins. With no match, the previous selection stays.
                For i As Integer = 0 To CbObjekt.Items.Count - 1
                    Dim Objekt As ObteNix.ListBoxItem = CbObjekt.Items(i)
                    If CInt(Objekt.ItemID) = LUeberweisung.Objekt Then
                        CbObjekt.SelectedIndex = i
                    End If
                Next
            End If

            ' The checkbox is ticked only when the stored method prefix and the stored execute
            ' flag for that same method agree. Otherwise it stays False from the reset above.
            If LeftS(LStr_Bankmethode, 5) = "HBCI:" And LUeberweisung.AUSFUEHREN_HBCI = True Then

                chkTransaktionDurchfuehren.Checked = True

            ElseIf LeftS(LStr_Bankmethode, 4) = "DTA:" And LUeberweisung.AUSFUEHREN_DTA = True Then

                chkTransaktionDurchfuehren.Checked = True

            ElseIf LeftS(LStr_Bankmethode, 8) = "PIN/TAN:" And LUeberweisung.AUSFUEHREN_PIN = True Then

                chkTransaktionDurchfuehren.Checked = True

            Else

            End If

            ' The change mode must be set before Überweisungen_Formular_SetMode, which reads it.
            MBoo_AenderungsModus = True
            Call Überweisungen_Formular_SetMode()

            ' The document button has its own Try, so a failure there shows an error but leaves
            ' the transfer already shown in the fields.
            Try
                Call Dokument_ButtonAnzeige(BtnDokumentAnsehen, LInt_Aendern, 6, GSQLServer, GMandant)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True, False)
            End Try

        Else
            Call Agenten_Speak("Änderungsfehler", "Die Überweisung kann nicht gelesen werden", True, True, AgentenSpeakIcons.Fehler)
        End If

    End Sub
    Private Sub Ueberweisungen_Click()
        Try

            If LvUeberweisungen.SelectedItems.Count > 0 Then

                MInt_aendern = Get_Tag(LvUeberweisungen)
                ' Only a positive tag is treated as a transfer ID to load.
                If MInt_aendern > 0 Then

                    Call Ueberweisung_anzeigen(MInt_aendern)
                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "tlvUeberweisungen_Click", ex, ex.Message, True, True, False)

        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged and Click both land here. SEPA_anzeigen only sets visibility, so running it
    ''' twice is harmless.
    ''' </summary>
    Private Sub chkAuslandsueberweisung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSEPA.CheckedChanged
        SEPA_anzeigen()
    End Sub

    Private Sub chkAuslandsueberweisung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSEPA.Click
        SEPA_anzeigen()
    End Sub


    ''' <summary>
    ''' Exactly one of the two panels is visible at a time: IBAN when SEPA is ticked, BBAN
    ''' otherwise.
    ''' </summary>
    Sub SEPA_anzeigen()

        Dim LBoo_SEPA As Boolean = False
        Dim LBoo_BBAN As Boolean = True

        If chkSEPA.Checked = True Then
            LBoo_SEPA = True
            LBoo_BBAN = False
        Else
            LBoo_SEPA = False
            LBoo_BBAN = True
        End If

        panBBAN.Visible = LBoo_BBAN
        panIBAN.Visible = LBoo_SEPA

    End Sub

    Private Sub LwAusstehendeUeberweisungen_Click() Handles LwAusstehendeUeberweisungen.Click
        If LwAusstehendeUeberweisungen.SelectedItems.Count > 0 Then

            MInt_aendern = Get_Tag(LwAusstehendeUeberweisungen)

            Call Modul_Anzeige(Überweisungen_Formular.Formular.Ueberweisungsauftrag, GSQLServer)

            Call Ueberweisung_anzeigen(MInt_aendern)

        End If
    End Sub


    Private Sub ExButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuftraggeber_IBAN.Click
        Try

            Using LokaleBankLeitZahlen As New BankLeitZahlen
            LokaleBankLeitZahlen.BootVerzeichnis = BootPfad()
            LokaleBankLeitZahlen.Server = GSQLServer
            LokaleBankLeitZahlen.ShowDialog()
            ' Fields are copied only when the dialog reports a bank code was taken over, so
            ' cancelling leaves them unchanged.
            If LokaleBankLeitZahlen.BankLeitZahlen_übernommen = True Then
                txtBLZAuftraggeber.Text = LokaleBankLeitZahlen.Nummer
                cboAuftraggeber_BIC.Text = LokaleBankLeitZahlen.BIC
            End If
            End Using
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ÜberweisungenFormular:Command2_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub txtAuftraggeber_BIC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuftraggeber_BIC.TextChanged

    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBuchungBeiUeberweisungDurchfuehren.CheckedChanged

    End Sub

    Private Sub cboKontoAuftraggeber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKontoAuftraggeber.SelectedIndexChanged

        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

        If IsNothing(FIMANKontenplan.KontoDB) = False Then
            For Kennzahl2 = 0 To 9
                For Kennzahl1 = 0 To 330
                    If Trim(cboKontoAuftraggeber.Text) <> "" Then
                        ' There is no early exit, so if several rows share the account number, the
                        ' last one scanned sets the credit account. An empty combo text changes
                        ' nothing.
                        If cboKontoAuftraggeber.Text = Trim(FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Kontonummer) Then
                            CboKontoHaben_Erstellung.Text = FIMANKontenplan.KontoDB(Kennzahl1, Kennzahl2).Nummer
                        End If
                    End If
                Next
            Next
        Else
            'Fehler bei erfolgsversuch
        End If

    End Sub

    Private Sub cboKontoNummer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKontoNummer.SelectedIndexChanged
        Call Monat_auswählen(GSQLServer)
    End Sub

    Private Sub IBAN_Nummern_auflisten(ByVal comboBox As System.Windows.Forms.ComboBox)


        Dim lIBACACC As BankingApplicationComponents.BACAccount
        Dim lsIBAN As String

        Try
            comboBox.Items.Clear()

            ' Accounts with a Nothing IBAN are skipped, while an empty string is still added. On
            ' error the combo keeps whatever was added before the exception.
            For Each lIBACACC In HBCINet.BAC.Contact.Accounts
                lsIBAN = lIBACACC.IBAN
                If IsNothing(lsIBAN) = False Then
                    comboBox.Items.Add(lsIBAN)
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "IBAN_Nummern_auflisten", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub Konto_Nummern_auflisten(ByVal comboBox As System.Windows.Forms.ComboBox)


        Dim lIBACACC As BankingApplicationComponents.BACAccount
        Dim lsKontoNummer As String

        Try
            comboBox.Items.Clear()

            ' As with the IBAN list, accounts without an account number are skipped.
            For Each lIBACACC In HBCINet.BAC.Contact.Accounts
                lsKontoNummer = lIBACACC.AccountNumber
                If IsNothing(lsKontoNummer) = False Then
                    comboBox.Items.Add(lsKontoNummer)
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Konto_Nummern_auflisten", ex, ex.Message, True, True, False)

        End Try

    End Sub
    Private Sub BIC_Nummern_auflisten(ByVal comboBox As System.Windows.Forms.ComboBox)


        Dim lIBACACC As BankingApplicationComponents.BACAccount
        Dim lsBIC As String

        Try
            comboBox.Items.Clear()

            For Each lIBACACC In HBCINet.BAC.Contact.Accounts
                lsBIC = lIBACACC.BIC
                If IsNothing(lsBIC) = False Then
                    comboBox.Items.Add(lsBIC)
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BIC_Nummern_auflisten", ex, ex.Message, True, True, False)

        End Try

    End Sub
    Private Sub  _
        btnHBCIVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
          btnHBCIVersion.Click
        Call HBCI_Version()
    End Sub

    Sub HBCI_Version()

        ' The window handle is passed so the banking component's dialog is owned by this form.
        BAC.Contact.ChangeHbciVersion(Me.Handle.ToInt32)

        Call Reload()


    End Sub

    Private Sub Reload()
        ' Clearing AcceptButton and CancelButton means Enter and Escape no longer trigger a form
        ' button after a banking dialog.
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
        Dim asm As [Assembly] = System.Reflection.Assembly.GetExecutingAssembly()

        Me.SuspendLayout()
        Me.ResumeLayout(False)
    End Sub

    Sub PIN_aendern()
        BAC.Contact.ChangePin(Me.Handle.ToInt32)
        Call Reload()
    End Sub

    Sub INI_Brief_anzeigen()

        BAC.Contact.GenerateIniLetter(Me.Handle.ToInt32)
        Call Reload()
    End Sub
    Sub HBCI_Sicherheitsprofilwechsel()


        ' The request is passed to the banking component as an XML element name; no other request
        ' text is built here.
        BAC.Contact.Execute(Me.Handle.ToInt32, "<UpgradeKeysRq/>")

        Call Reload()

    End Sub
    Sub HBCI_Schluessel_aendern()


        BAC.Contact.Execute(Me.Handle.ToInt32, "<ChangeKeysRq/>")

        Call Reload()

    End Sub

    Sub HBCI_Schluessel_sperren()

        BAC.Contact.LockKeys(Me.Handle.ToInt32)
        Call Reload()

    End Sub

    Sub HBCI_Kontaktname_aendern()


        BAC.Contact.ChangeUserId(Me.Handle.ToInt32)

        Call Reload()

    End Sub

    Sub HBCI_Internetverbindung_aendern()

        BAC.Contact.ChangeConnection(Me.Handle.ToInt32)
        Call Reload()

    End Sub


    Private Sub btnBICEmpfaenger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBICEmpfaenger.Click
        Try

            Using LokaleBankLeitZahlen As New BankLeitZahlen
            LokaleBankLeitZahlen.BootVerzeichnis = BootPfad()
            LokaleBankLeitZahlen.Server = GSQLServer
            LokaleBankLeitZahlen.ShowDialog()
            ' Only the BIC is taken from the dialog here. The recipient's bank code field is left
            ' as it is.
            If LokaleBankLeitZahlen.BankLeitZahlen_übernommen = True Then
                txtEmpfaengerBIC.Text = LokaleBankLeitZahlen.BIC
            End If
            End Using
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "btnBICEmpfaenger_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Private Sub txtEmpfaengerBIC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpfaengerBIC.LostFocus
        If txtEmpfaengerBIC.Text.IndexOfAny(MCStr_Falsch_Zeichen.ToCharArray()) >= 0 Then
            txtEmpfaengerBIC.Text = ""
        End If
    End Sub
End Class
