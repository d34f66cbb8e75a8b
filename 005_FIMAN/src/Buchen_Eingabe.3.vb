Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

    Public Sub Hinzufuegen()

        ' Marks a posting in progress. The reset at 94 always runs because the Catch below handles
        ' every exception.
        MBoo_Berechnung_laeuft = True

        Try

            ' MPag_Ansicht decides which kind of posting is made. If it is Nothing, the access
            ' throws and the Catch reports it.
            If MPag_Ansicht.Name = pagEinzelbuchungen.Name Then
                If txtBeleg.Text.Trim <> "" Then
                    Buchen_durchführen()

                Else 'es fehlt die Belegnummer

                    Beleg_Angabe_fehlt()

                End If

            ElseIf MPag_Ansicht.Name = pagDoppelbuchungen.Name Then
                If txtBelegDB.Text.Trim <> "" Then


                    Doppelbuchen_nach_Click()


                    ' Stores the day of the last posting as "dd.MM.yyyy" under
                    ' Fenster/Letzte_Buchung.
                    Dim LStr_Agent_Text$ = Format(Now, "dd.MM.yyyy")
                    Dim I2% = Schreiben("Fenster", "Letzte_Buchung", LStr_Agent_Text, 2)

                    txtBelegDB.Focus()

                    ' Resets the open-item type so the next entry starts without it.
                    MInt_Offene_Posten_Art = 0
                Else 'es fehlt die Belegnummer

                    Beleg_Angabe_fehlt()

                End If

            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Button2_Click", ex, ex.Message, True, True, False)


        End Try

        ' Runs on every call, including when the voucher number is missing or the posting failed.
        Aufgaben_in_Reg_schreiben("Buchen",
                                  Now())

        MBoo_Berechnung_laeuft = False

    End Sub

    Public Sub BuchenPruefen_Click()

        Try

            If MPag_Ansicht.Name = pagEinzelbuchungen.Name Then
                Buchen_prüfen()
            ElseIf MPag_Ansicht.Name = pagDoppelbuchungen.Name Then

                ' The check is offered only for single postings.
                Agenten_Speak("Buchen und Überweisen", "Diese Funktion ist nur bei der Einzelbuchung verfügbar.", True, True, AgentenSpeakIcons.Information)

            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Button3_Click", ex, ex.Message, True, True, False)

        End Try


    End Sub

    Public Sub Button6_Click(sender As Object, e As EventArgs) Handles btnNummer.Click
        Dim myBeleg As Int32

        ' Fetches a voucher number for the current posting year and puts it in the voucher field.
        myBeleg = Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, GMandant)

        txtBeleg.Text = myBeleg.ToString

    End Sub

    Public Sub Button4_Click(sender As Object, e As EventArgs) Handles btnSollkonto.Click

        KurzKontenPlan_Modal_aufrufen(True, CboKontoSollErstellung)

    End Sub
    Private Sub InitializeDateTimePicker()
        dtpEinzelbuchungen = New DateTimePicker()

        dtpEinzelbuchungen.Location = New Point(40, 88)
        dtpEinzelbuchungen.Size = New Size(160, 21)
        dtpEinzelbuchungen.DropDownAlign = LeftRightAlignment.Right
        ' The display shows only day and month, so the year set here is never visible. Postings
        ' take their year from GStr_BuchungsJahr.
        dtpEinzelbuchungen.Value = DateTime.Now.AddYears(-50)
        dtpEinzelbuchungen.Format = DateTimePickerFormat.Custom
        dtpEinzelbuchungen.CustomFormat = "dd.MM"
        Me.Controls.Add(dtpEinzelbuchungen)

    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnHabenkonto.Click
        KurzKontenPlan_Modal_aufrufen(True, CboKontoHabenErstellung)

    End Sub


    Private Sub Buchung_Anzeigen()

        Dim LInt_Zeile_akt%, LInt_Satz%, LStr_Beleg$, LStr_text1$, LStr_text2$, LStr_text3$
        Dim LStr_Konto1$, LStr_Konto2$, LDou_Betrag1#, LDou_Betrag2#, LStr_Datum$, L_Beleg$


        LStr_Beleg = txtBeleg.Text.TrimEnd
        ' Only day and month are taken. The preview carries no year.
        LStr_Datum = Format(dtpEinzelbuchungen.Value, "dd.MM")
        LStr_Konto1 = CboKontoSollErstellung.Text.TrimEnd
        LStr_Konto2 = CboKontoHabenErstellung.Text.TrimEnd

        Dim LDou_Betrag As Double = 0
        Dim LStr_Waehrung As String


        LStr_Waehrung = cboWaehrungEB.Text


        If Not IsNumeric(txtBetrag.Text) Then
            LDou_Betrag = 0
        Else
            LDou_Betrag = Convert.ToDouble(txtBetrag.Text)
        End If

        '*** Einzelbuchung
        LDou_Betrag1 = LDou_Betrag
        LStr_text1 = txtText1.Text.TrimEnd

        ' A zero or non-numeric amount clears row 0 instead of showing an entry.
        If Not LDou_Betrag = 0 Then
            List_Buch(0, LStr_Beleg, LStr_Datum, LStr_Konto1, LStr_Konto2, LDou_Betrag1, LDou_Betrag1, LStr_text1, LStr_Waehrung)
        Else
            List_Buch(0, "", "", "", "", 0, 0, "", LStr_Waehrung)
        End If

        ' Clears rows 1–3 first, so a preview from an earlier call does not remain.
        For LInt_Zeile_akt = 1 To 3
            List_Buch(LInt_Zeile_akt, "", "", "", "", 0, 0, "", LStr_Waehrung)
        Next LInt_Zeile_akt

        ' Only warns; the preview is still built despite a lock.
        If KontoSperre(GStr_BuchungsJahr, LStr_Konto1) Or KontoSperre(GStr_BuchungsJahr, LStr_Konto2) Then
            Info_Zeile("Warnung", "Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", "", False)
        End If

        If List5.Visible Then

            ' SelectedIndex is -1 when nothing is selected. The test below treats that like 0,
            ' meaning no tax line.
            MInt_Steuer_Art = List5.SelectedIndex

            MBoo_Buchung_ok1 = False
            MBoo_Buchung_ok2 = False

            If 0 < MInt_Steuer_Art Then

                If Kontopruefen(GStr_BuchungsJahr, LStr_Konto1) Then

                    Dim LStr_Konto1a$
                    Dim LStr_Konto2a$


                    Dim LDou_Betrag1a#


                    LStr_Konto1a = ""

                    LStr_Konto2a = ""


                    LDou_Betrag1a = 0

                    ' Reads the account at the search coordinates of the Kontopruefen call just
                    ' above. No other account check may come between the two, or this reads a
                    ' different account.
                    If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Steuerkennung Then
                        MBoo_Buchung_ok1 = True
                    End If

                    If MBoo_Buchung_ok1 Then

                        LStr_Konto1a = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer

                        LStr_Konto2a = FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).Konto

                        ' Extracts the tax share from a gross amount: amount × rate / (100 +
                        ' rate). For example, 119.00 at a rate of 19 gives 119 × 19 / 119 = 19.00,
                        ' and 100.00 at a rate of 7 gives about 6.54.
                        LDou_Betrag1a = LDou_Betrag * FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ / (100 + FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ)
                    End If

                    ' The credit account is checked only if the debit account exists. Otherwise no
                    ' tax line is prepared.
                    If Kontopruefen(GStr_BuchungsJahr, LStr_Konto2) Then
                        If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Steuerkennung Then
                            MBoo_Buchung_ok2 = True
                        End If

                        If MBoo_Buchung_ok2 Then

                            LStr_Konto2a = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer

                            ' When the credit account carries the tax flag, the tax account takes
                            ' the debit side. This swaps the roles set at 224/226.
                            LStr_Konto1a = FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).Konto

                            LDou_Betrag1a = LDou_Betrag * FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ / (100 + FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ)


                        End If

                        txtText3.Enabled = True

                        ' Clears the tax row before deciding, so it stays empty when any later
                        ' check fails.
                        List_Buch(1, "", "", "", "", 0, 0, "", LStr_Waehrung)


                        ' If both accounts carry the tax flag, no tax line is produced. Only when
                        ' exactly one side is flagged is a tax line built.
                        If MBoo_Buchung_ok2 And MBoo_Buchung_ok1 Then
                            List_Buch(1, "", "", "", "", 0, 0, "", LStr_Waehrung)
                            'Keinen UST-Satz buchen !

                        Else

                            If MBoo_Buchung_ok2 Or MBoo_Buchung_ok1 Then

                                If Kontopruefen(GStr_BuchungsJahr, LStr_Konto2a) Then
                                    If Kontopruefen(GStr_BuchungsJahr, LStr_Konto1a) Then


                                        ' A zero tax share shows an empty row instead of a tax
                                        ' line.
                                        If LDou_Betrag1a > 0 Then
                                            List_Buch(1, LStr_Beleg, LStr_Datum, LStr_Konto2a, LStr_Konto1a, LDou_Betrag1a, LDou_Betrag1a, "USt:" & LStr_text1, LStr_Waehrung)
                                        Else
                                            'Keinen UST-Satz buchen !
                                            List_Buch(1, "", "", "", "", 0, 0, "", LStr_Waehrung)
                                        End If

                                    End If

                                End If
                            Else
                                List_Buch(1, "", "", "", "", 0, 0, "", LStr_Waehrung)
                            End If

                        End If

                    End If

                    ' Posting is allowed in both branches, whether or not the debit account was
                    ' found.
                    MBoo_BuchenErlaubt = True

                Else
                    MBoo_BuchenErlaubt = True

                End If

                ' The mode is only updated when a tax type is selected.
                Buchen_Eingabe_Modul_SetMode()

            Else

                ' Without a tax type, the tax row stays empty.
                List_Buch(1, "", "", "", "", 0, 0, "", LStr_Waehrung)

            End If

        End If


    End Sub


    Public Sub Buchen_durchführen()

        Try


            ' Checks the voucher number again because this method is public and can be called
            ' without Hinzufuegen.
            If txtBeleg.Text.Trim <> "" Then


                EinzelBuchen_Nach_Click()


                Dim LStr_Agent_Text$ = Format(Now, "dd.MM.yyyy")
                Dim I2% = Schreiben("Fenster", "Letzte_Buchung", LStr_Agent_Text, 2)

                ' Resets the open-item type after each single posting.
                MInt_Offene_Posten_Art = 0
                txtBeleg.Focus()
            Else 'es fehlt die Belegnummer

                Beleg_Angabe_fehlt()

            End If

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Buchen_durchführen", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Private Sub EinzelBuchen_Nach_Click()


        Try

            konten_schliessen()

            ' An empty amount stops here with a warning. A non-numeric amount is caught just
            ' below.
            If Not Trim(txtBetrag.Text) = "" Then

                Dim I, MInt_Tag, MInt_Monat As Integer
                Dim LDou_Betrag As Double = 0

                If Not IsNumeric(txtBetrag.Text) Then
                    Agenten_Speak("fehlender Betrag", "Es wurde kein korrekter Betrag eingegeben. Ohne korrektem Betrag kann keine Buchung durchgeführt werden.", True, True, AgentenSpeakIcons.Information)

                    Exit Sub
                End If
                If Not IsNumeric(txtBetrag.Text) Then
                    LDou_Betrag = 0
                Else
                    LDou_Betrag = Convert.ToDouble(txtBetrag.Text)
                End If

                ' All four accounts are checked for locks, including the settlement accounts, even
                ' though only the creation accounts are looked up below.
                If Not KontoSperre(GStr_BuchungsJahr, CboKontoSollErstellung.Text) And Not KontoSperre(GStr_BuchungsJahr, CboKontoHabenErstellung.Text) And
                   Not KontoSperre(GStr_BuchungsJahr, CboKontoSollAusgleich.Text) And Not KontoSperre(GStr_BuchungsJahr, CboKontoHabenAusgleich.Text) Then

                    ' A zero or negative amount posts nothing and only returns focus to the amount
                    ' field.
                    If LDou_Betrag > 0 Then

                        ' Index 0 means no cost type. Any other cost type requires an address key
                        ' before posting.
                        If CbKostenart.SelectedIndex > 0 Then
                            If txtAdresseSchluessel.Text = "" Then
                                Info_Zeile("Warnung", "Bei einer Kostenausgabe muss eine Adresse hinterlegt werden.", "", False)
                                Exit Sub

                            End If
                        End If


                        Dim LDou_BetragEB As Double
                        Dim MStr_Datum$
                        LDou_BetragEB = LDou_Betrag


                        MStr_Datum = Format(dtpEinzelbuchungen.Value, "dd.MM")

                        ' Reads the day from positions 1–2 and the month from positions 4–5 of
                        ' "dd.MM". For example, "07.03" gives day 7 and month 3.
                        MInt_Tag = Val(Mid(MStr_Datum, 1, 2))
                        MInt_Monat = Val(Mid(MStr_Datum, 4, 2))

                        Dim MBoo_Buchung1_ok, MBoo_Buchung2_ok As Boolean
                        Dim MStr_Konto1, MStr_Konto2 As String

                        MBoo_Buchung1_ok = False
                        MBoo_Buchung2_ok = False

                        ' The day is read from a formatted date, so these checks only guard
                        ' against unexpected text from the format.
                        If MInt_Tag < 1 Or MInt_Tag > 31 Then
                            MsgBox("Solche Tage gibt es nicht !", vbCritical, "Fehler")
                            dtpEinzelbuchungen.Focus()
                            Exit Sub

                        ElseIf MInt_Monat < 1 Or MInt_Monat > 12 Then
                            MsgBox("Solche Monate gibt es nicht !", vbCritical, "Fehler")
                            dtpEinzelbuchungen.Focus()
                            Exit Sub

                        End If

                        Dim MStr_Konto1_E$, MStr_Konto2_E$, MStr_Konto1_A$, MStr_Konto2_A$

                        ' Pads with spaces and cuts to 15 characters so the lookup gets a
                        ' fixed-width key. For example, "4400" becomes "4400" followed by 11
                        ' spaces.
                        MStr_Konto1_E = LeftS(CboKontoSollErstellung.Text & "                                                         ", 15)
                        MStr_Konto2_E = LeftS(CboKontoHabenErstellung.Text & "                                                         ", 15)
                        MStr_Konto1_A = LeftS(CboKontoSollAusgleich.Text & "                                                         ", 15)
                        MStr_Konto2_A = LeftS(CboKontoHabenAusgleich.Text & "                                                         ", 15)


                        I = 0
                        If Not Kontopruefen(GStr_BuchungsJahr, MStr_Konto1_E) Then
                            MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                            CboKontoSollErstellung.Focus()
                        Else
                            ' These global coordinates are later read by BUCHEN inside Buchen_Ust.
                            ' They must be set for both accounts before the call at 473.
                            GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                            GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse

                            MStr_Konto1_E = KontoDB(GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy1).Nummer
                            I = 1
                        End If

                        If Not Kontopruefen(GStr_BuchungsJahr, MStr_Konto2_E) Then
                            MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                            CboKontoHabenErstellung.Focus()

                        Else
                            GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                            GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse

                            MStr_Konto2_E = KontoDB(GInt_BuchenKoordinaten_ox2, GInt_BuchenKoordinaten_oy2).Nummer
                            I = I + 1
                        End If

                        If I = 2 Then

                            Dim MInt_Adresse_Schluessel As Integer
                            Dim MBooSteuerrelevanz As Boolean
                            Dim MStr_SteuerrelevanzKategorie As String

                            MInt_Adresse_Schluessel = Adresse_Schluessel_Name(txtAdresseSchluessel)
                            MBooSteuerrelevanz = ChkSteuerrelevanz.Checked
                            MStr_SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text

                            Dim Journal_DB1 As New FIMANJournal

                            Journal_DB1.Beleg = txtBeleg.Text
                            ' Builds the date from the picker's day and month plus the posting
                            ' year, so the picker's own year is ignored. 29.02 in a non-leap
                            ' posting year cannot be converted and ends in the Catch at 648.
                            Journal_DB1.Datum = Convert.ToDateTime(MStr_Datum & "." & GStr_BuchungsJahr)
                            Journal_DB1.BUCHUNGSJAHR = GStr_BuchungsJahr
                            Journal_DB1.SollKontoEinzelbuchung_Erstellung = MStr_Konto1_E
                            Journal_DB1.HabenKontoEinzelbuchung_Erstellung = MStr_Konto2_E
                            Journal_DB1.SollKontoEinzelbuchung_Ausgleich = MStr_Konto1_A
                            Journal_DB1.HabenKontoEinzelbuchung_Ausgleich = MStr_Konto2_A
                            Journal_DB1.BetragEinzelbuchung = LDou_Betrag
                            Journal_DB1.Text1 = txtText1.Text
                            Journal_DB1.Text2 = txtText2.Text
                            Journal_DB1.Text3 = txtText3.Text
                            Journal_DB1.Text4 = ""
                            Journal_DB1.Text5 = ""
                            Journal_DB1.Text6 = ""

                            Journal_DB1.SollKonto1Doppelbuchung = ""
                            Journal_DB1.SollKonto2Doppelbuchung = ""
                            Journal_DB1.SollKonto3Doppelbuchung = ""
                            Journal_DB1.SollKonto4Doppelbuchung = ""
                            Journal_DB1.HabenKonto1Doppelbuchung = ""
                            Journal_DB1.HabenKonto2Doppelbuchung = ""
                            Journal_DB1.HabenKonto3Doppelbuchung = ""
                            Journal_DB1.HabenKonto4Doppelbuchung = ""

                            Journal_DB1.Waehrung = cboWaehrungEB.Text
                            Journal_DB1.Adresse_Schluessel = MInt_Adresse_Schluessel
                            Journal_DB1.Steuerrelevanz = MBooSteuerrelevanz
                            Journal_DB1.SteuerrelevanzKategorie = MStr_SteuerrelevanzKategorie

                            Dim MInt_Buchungsquelle As Integer = 1

                            ' I_1 is the result of BUCHEN. It is 0 when the amount is not positive
                            ' or the posting throws; then nothing further is booked or stored and
                            ' the form keeps its entries. The document steps below use it as their
                            ' key.
                            Dim I_1 As Integer = Buchen_Ust(Journal_DB1.Beleg, MStr_Datum & "." & GStr_BuchungsJahr, Journal_DB1.SollKontoEinzelbuchung_Erstellung, Journal_DB1.HabenKontoEinzelbuchung_Erstellung, Journal_DB1.SollKontoEinzelbuchung_Ausgleich, Journal_DB1.HabenKontoEinzelbuchung_Ausgleich, LDou_Betrag, Journal_DB1.Text1, Journal_DB1.Text2, Journal_DB1.Text3, Journal_DB1.Waehrung, MInt_Adresse_Schluessel, MInt_Buchungsquelle, MBooSteuerrelevanz, MStr_SteuerrelevanzKategorie)
                            If I_1 = 0 Then Exit Sub

                            If List5.Visible Then

                                MInt_Steuer_Art = List5.SelectedIndex

                                ' Clamps the selected tax index to 0–6. A SelectedIndex of -1
                                ' (nothing selected) becomes 0.
                                If MInt_Steuer_Art < 0 Or MInt_Steuer_Art > 6 Then
                                    MInt_Steuer_Art = 0
                                End If

                                MBoo_Buchung_ok1 = False
                                MBoo_Buchung_ok2 = False
                                I = 0

                                ' After the clamp above the index is never negative, so this
                                ' branch is always taken here.
                                If Not MInt_Steuer_Art < 0 Then

                                    Dim LDou_Betrag_1#

                                    Dim LStr_Konto1_1$, LStr_Konto2_1$

                                    LDou_Betrag_1 = 0

                                    LStr_Konto1_1 = ""
                                    LStr_Konto2_1 = ""

                                    If Kontopruefen(GStr_BuchungsJahr, Journal_DB1.SollKontoEinzelbuchung_Erstellung) Then

                                        ' Depends on the coordinates from the Kontopruefen call on
                                        ' the line above. The check of the credit account at 514
                                        ' moves them.
                                        If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Steuerkennung Then
                                            MBoo_Buchung_ok1 = True
                                        End If

                                        If MBoo_Buchung_ok1 Then


                                            LStr_Konto1_1 = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer

                                            LStr_Konto2_1 = FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).Konto

                                            ' Uses the same gross-to-tax formula as the preview,
                                            ' so the preview and the posting show the same tax
                                            ' amount. For example, 119.00 at a rate of 19 gives
                                            ' 19.00.
                                            LDou_Betrag_1 = LDou_BetragEB * FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ / (100 + FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ)
                                        End If

                                        If Kontopruefen(GStr_BuchungsJahr, Journal_DB1.HabenKontoEinzelbuchung_Erstellung) Then

                                            If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Steuerkennung Then
                                                MBoo_Buchung_ok2 = True
                                            End If

                                            If MBoo_Buchung_ok2 Then


                                                LStr_Konto2_1 = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer

                                                LStr_Konto1_1 = FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).Konto
                                                LDou_Betrag_1 = LDou_BetragEB * FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ / (100 + FIMANSteuer.GT_STEUERN(MInt_Steuer_Art).SATZ)


                                            End If


                                            ' Both sides flagged means no sales-tax entry is
                                            ' posted, matching the preview.
                                            If MBoo_Buchung_ok2 And MBoo_Buchung_ok1 Then
                                                Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                'Keinen UST-Satz buchen !

                                            Else

                                                If MBoo_Buchung_ok2 Or MBoo_Buchung_ok1 Then

                                                    If Kontopruefen(GStr_BuchungsJahr, LStr_Konto2_1) Then
                                                        If Kontopruefen(GStr_BuchungsJahr, LStr_Konto1_1) Then


                                                            ' Forces the tax amount to 0 if the amount text is
                                                            ' not numeric, which skips the tax entry.
                                                            If Not IsNumeric(txtBetrag.Text) Then
                                                                LDou_Betrag_1 = 0
                                                            End If
                                                            ' Only a positive tax amount is posted. A zero rate
                                                            ' gives 0 and produces the notice instead.
                                                            If LDou_Betrag_1 > 0 Then


                                                                Dim Journal_DB As New FIMANJournal


                                                                Journal_DB.Beleg = Journal_DB1.Beleg
                                                                Journal_DB.Datum = Convert.ToDateTime(MStr_Datum & "." & GStr_BuchungsJahr)
                                                                ' The tax entry posts the accounts in reverse: the
                                                                ' tax-flagged account is never the same side as in
                                                                ' the main entry, and the tax account takes the
                                                                ' other side.
                                                                Journal_DB.SollKontoEinzelbuchung_Erstellung = LStr_Konto2_1
                                                                Journal_DB.HabenKontoEinzelbuchung_Erstellung = LStr_Konto1_1
                                                                Journal_DB.SollKontoEinzelbuchung_Ausgleich = ""
                                                                Journal_DB.HabenKontoEinzelbuchung_Ausgleich = ""
                                                                Journal_DB.BetragEinzelbuchung = LDou_Betrag_1
                                                                Journal_DB.Text1 = "USt:" & Journal_DB1.Text1
                                                                Journal_DB.Text2 = Journal_DB1.Text2
                                                                Journal_DB.Text3 = Journal_DB1.Text3
                                                                Journal_DB.Waehrung = Journal_DB1.Waehrung
                                                                Journal_DB.Steuerrelevanz = ChkSteuerrelevanz.Checked
                                                                Journal_DB.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text

                                                                ' Marks the following posting as the sales-tax
                                                                ' entry.
                                                                MInt_Buchungsquelle = 2
                                                                Kontopruefen(GStr_BuchungsJahr, LStr_Konto2_1)
                                                                GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                                                                GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                                                                Kontopruefen(GStr_BuchungsJahr, LStr_Konto1_1)
                                                                GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                                                                GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse
                                                                Dim LStr_SollKontoEB_Ausgleich$ = ""
                                                                Dim LStr_HabenKontoEB_Ausgleich$ = ""

                                                                Dim I_2 As Integer = Buchen_Ust(Journal_DB1.Beleg, MStr_Datum & "." & GStr_BuchungsJahr, LStr_Konto2_1, LStr_Konto1_1, LStr_SollKontoEB_Ausgleich, LStr_HabenKontoEB_Ausgleich, LDou_Betrag_1, "USt:" & Journal_DB1.Text1, Journal_DB1.Text2, Journal_DB1.Text3, Journal_DB1.Waehrung, MInt_Adresse_Schluessel, MInt_Buchungsquelle, Journal_DB1.Steuerrelevanz, Journal_DB1.SteuerrelevanzKategorie)
                                                            Else  'Keinen UST-Satz buchen !
                                                                Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                            End If

                                                        Else 'Keinen UST-Satz buchen !
                                                            Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)
                                                        End If

                                                    Else 'Keinen UST-Satz buchen !
                                                        Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)
                                                    End If

                                                Else 'Keinen UST-Satz buchen !
                                                    Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                End If

                                            End If

                                        End If

                                    End If

                                Else
                                    Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                End If

                            End If


                            Dim MInt_Tag1% = Get_Tag(CbObjekt)
                            Dim MDat_Datum As Date = Convert.ToDateTime(MStr_Datum & "." & GStr_BuchungsJahr)


                            ' Cost distribution runs after the main and tax entries and uses the
                            ' gross amount LDou_Betrag.
                            Kostenverteilung_buchen(CbKostenart.SelectedIndex, MInt_Tag1, CbAusgabeArt.SelectedIndex, Journal_DB1.Waehrung,
                                                    MDat_Datum, Journal_DB1.Text1, Journal_DB1.Text2, Journal_DB1.Text3, Journal_DB1.Text4, Journal_DB1.Text5,
                                                    Journal_DB1.Text6, LDou_Betrag, MInt_Adresse_Schluessel, Adresse_Schluessel_ID(MInt_Adresse_Schluessel, GSQLServer, GMandant))
                            ' Follow-up options receive the main journal record, not the tax
                            ' entry.
                            NachBuchen_Optionen_durchfuehren(Journal_DB1, DtpOPTermin.Value, CbTerminBuchen.Checked)

                            Dim LStr_Dokumente_Titel$ = TxtTitel.Text
                            Dim LStr_Dokumente_Beschreibung$ = TxtBeschreibung.Text
                            Dim LStr_Dokumente_Link$ = TxtLink.Text
                            Dim LDateiname$
                            ' Documents are attached under the posting result I_1.
                            Dokumente_speichern(eQuelle.Buchung, I_1, LStr_Dokumente_Titel, LStr_Dokumente_Beschreibung, LStr_Dokumente_Link)

                            ' Cleared after saving, so the next entry does not store the same
                            ' document again.
                            Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)


                            ' The selected pre-posting is read here, before the form is reset at
                            ' 627.
                            Dim Index As Integer = Get_Tag(LbVorbuchen)

                            Dokumente_ausVorbuchen_speichern(eQuelle.Buchung, Index, I_1, MInt_Vorbuchung_gewaehlt)

                            ' Kept after every step that reads the form's controls.
                            Loeschen_nach_Click(pagEinzelbuchungen)

                            Lastbuchen_Datum()
                            Me.Refresh()
                        Else
                            ' Reached when either creation account is unknown. The message boxes
                            ' above have already named the missing one.
                            WriteErrorLog("ERROR", "EinzelBuchen_Nach_Click", "Die Konten stimmen nicht. Daher erfolgt keine Buchung.")
                            Info_Zeile("ERROR", "Die Konten stimmen nicht. Daher erfolgt keine Buchung.", "", False)

                        End If

                    Else
                        txtBetrag.Focus()
                    End If

                Else ' Kontosperren
                    MsgBox("Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", vbCritical, "Buchen")
                End If

            Else
                Info_Zeile("WARNING", "Es wurde kein Betrag eingegeben. Daher erfolgt keine Buchung.", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:EinzelBuchen_Nach_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one journal row from the given values and posts it. Returns BUCHEN's result, or 0
    ''' when nothing was posted or an error was shown.
    ''' </summary>
    Private Function Buchen_Ust(ByVal LStr_Beleg As String, LStr_Datum As String, ByVal LStr_Soll_Erstellung As String, LStr_Haben_Erstellung As String, ByVal LStr_Soll_Ausgleich As String, LStr_Haben_Ausgleich As String, LDou_Betrag As Double, LStr_Textzeile1 As String, LStr_Textzeile2 As String, LStr_Textzeile3 As String, LStr_Waehrung As String, LInt_Adresse_Schluessel As Integer, LInt_Buchungsquelle As Integer, LBoo_Steuerrelevanz As Boolean, LStr_SteuerrelevanzKategorie As String) As Integer
        Dim LInt_erg As Integer = 0

        ' Amounts of zero or less post nothing and return 0.
        If 0 < LDou_Betrag Then

            Try

                Dim LTyp_Journal As New FIMANJournal
                Dim LInt_eNr As Integer = 0

                LTyp_Journal = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum, LStr_Soll_Erstellung, LStr_Haben_Erstellung, LStr_Soll_Ausgleich, LStr_Haben_Ausgleich, LDou_Betrag, LStr_Textzeile1, LStr_Textzeile2, LStr_Textzeile3, False, False, 0, 0, 0, 0, LInt_eNr, LInt_Buchungsquelle, LStr_Soll_Erstellung, "", "", "", "", "", "", "", LStr_Haben_Erstellung, "", "", "", "", "", "", "", LDou_Betrag,
                    0, 0, 0,
                    0, 0, 0,
                    0,
                    LDou_Betrag, 0, 0,
                    0, 0, 0,
                    0, 0, LTyp_Journal,
                    LStr_Waehrung, LInt_Adresse_Schluessel, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)

                ' Posts with the account coordinates stored by EinzelBuchen_Nach_Click. The caller
                ' sets them again for the tax accounts before it calls this function.
                LInt_erg = BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(GInt_Buchungsart_Ist, GInt_Sprache).Code, LInt_eNr, LInt_Buchungsquelle, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_Betrag, LvLetzteBuchungen, LTyp_Journal)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Buchen_Ust", ex, ex.Message, True, True, False)

            End Try

        End If

        Return LInt_erg

    End Function


End Class
