Imports FIMAN.Help
Imports FIMAN.FIBU_Modul
Imports FIMAN.FIMANParameter
Imports FIMAN.FIMANFarben
Imports FIMAN.FIBU_Global

Imports FIMAN.KI
Imports FIMAN.FIMANDrucken

Imports FIMAN.FensterVerwaltung
Imports FIMAN.Hauptmenue_Steuerung_Modul
Imports FIMAN.FIMANFIBUSteuerung
Imports FIMAN.FIBUSteuerung_Modul

Partial Public Class Eröffnungsbilanz_Buchen
    Inherits System.Windows.Forms.Form

    Private Sub Command4_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("bilanzgliederung")
    End Sub


    Private Sub Command16_Click(sender As Object, e As EventArgs) Handles btnHilfeEBKAbschliessen.Click
        EBK_abschluss2(GStr_BuchungsJahr, cboWaehrungFortgeschrittene.Text)
    End Sub

    Private Sub Command11_Click(sender As Object, e As EventArgs) Handles btnHilfeZwischenspeichern.Click
        EBK_speichern2(GStr_BuchungsJahr)
    End Sub

    Private Sub Command12_Click(sender As Object, e As EventArgs) Handles btnHilfeBuchungenDurchfuehren.Click
        Chat_Eingabe("buchen")
    End Sub

    Private Sub Command9_Click(sender As Object, e As EventArgs) Handles btnHilfeKontenplanAnpassen.Click
        BS_KontenPlan()
    End Sub

    ''' <summary>
    ''' Posts the entered amount between the EBK system account and the account shown in Label29,
    ''' then relists the opening balance. The user is warned first that the value cannot be changed
    ''' afterwards.
    ''' </summary>
    Private Sub Command25_Click(sender As Object, e As EventArgs) Handles btnSummeUebernehmenHaben.Click
        Dim LStr_Konto, LStr_Konto2, LStr_Text As String
        Dim LInti As Integer

        LInti = MsgBox("Anmerkung: Nach der Übernahme eines Wertes, kann hier keine Änderung mehr vorgenommen werden. Wollen Sie den Wert wirklich übernehmen ?", vbYesNo, "Wert übernehmen")
        If LInti = vbYes Then
            Dim LStr_Konto4, LStr_Konto3 As String, LDou_BuchenBetrag As Double, LStr_Datum, LStr_Beleg, LStr_Text2, Text As String
            Dim LStr_Waehrung As String

            LStr_Waehrung = cboWaehrungEinsteiger.Text

            LStr_Konto = KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
            LStr_Konto2 = Label29.Text
            ' Help.Waehrung_Nr is compared with an offset of one to GInt_Währung_Vorgabe_Buchen.
            ' If they differ, the user must confirm the other currency or nothing is posted.
            If Help.Waehrung_Nr + 1 <> GInt_Währung_Vorgabe_Buchen Then
                If MsgBox("Sind Sie sicher, doch die Währung " + GStr_Währung_Name(Help.Waehrung_Nr) + " zu nehmen ?", vbYesNo, "Währungs-Prüfung") <> vbYes Then
                    Exit Sub
                End If
            End If
            konten_schliessen()

            LInti = 0
            Dim LStr_Konto_ohne1 As String
            ' The account number is padded and cut to 15 characters before the check. For example,
            ' "1200" becomes "1200" followed by 11 spaces.
            LStr_Konto_ohne1 = LeftS(LStr_Konto + "                                                         ", 15)
            ' The account must pass Kontopruefen and must not be blank. Each valid account adds 1
            ' to LInti, and a failure resets it to 0.
            If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne1) And (Trim(LStr_Konto_ohne1) <> "")) Then
                LStr_Konto = LStr_Konto_ohne1
                LInti = 1
            Else
                Info_Zeile("Dieses Konto gibt es nicht !")
                LInti = 0
            End If
            Dim LStr_Konto_ohne2 As String
            LStr_Konto_ohne2 = LeftS(LStr_Konto2 + "                                                         ", 15)
            If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne2) And (Trim(LStr_Konto_ohne2) <> "")) Then
                LStr_Konto2 = LStr_Konto_ohne2
                LInti = LInti + 1
            Else
                Info_Zeile("Dieses Konto gibt es nicht !")
                LInti = 0
            End If

            If Not (IsNumeric(txtBetragVerbindlichkeiten.Text)) Then
                Agenten_Speak("Betrag", "Ein Betrag muß schon eingegeben werden.", True, True)
                Exit Sub
            End If

            ' Posting happens only when both the EBK account and the account in Label29 passed the
            ' check.
            If LInti = 2 Then
                LStr_Text2 = "EBK"
                LStr_Konto3 = LStr_Konto
                LStr_Konto4 = LStr_Konto2
                LDou_BuchenBetrag = Convert.ToDouble(txtBetragVerbindlichkeiten.Text)
                ' The document number is the current day and month, e.g. "05.03" on 5 March.
                LStr_Beleg = Format(Now, "dd.MM")
                LStr_Text = "Anfangsbestand " + LStr_Konto
                Text = ""
                LStr_Datum = ""
                LStr_Konto_ohne1 = LeftS(LStr_Konto3 + "                                                         ", 15)
                LInti = 0
                If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne1) = False) Then
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                Else
                    ' Kontopruefen leaves the found position in GInt_Konto_Suche_Zeile/Klasse.
                    ' Copy it at once, because the second check below reads the same globals for
                    ' the credit account.
                    GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                    LInti = 1
                End If
                LStr_Konto_ohne1 = LeftS(LStr_Konto4 + "                                                         ", 15)
                LInti = 0
                If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne1) = False) Then
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                Else
                    GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse
                    LInti = 1
                End If

                ' A zero amount is never posted; only the hint is shown.
                If LDou_BuchenBetrag <> 0 Then
                    Dim jTemp_Buchung As New FIMANJournal

                    ' JournalZeile gets jTemp_Buchung and returns the filled line, which BUCHEN
                    ' then posts. The value 11 is passed the same way to both calls here;
                    ' EBK_abschluss2 uses 13 in both.
                    jTemp_Buchung = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Text2, LStr_Beleg, LStr_Konto3, LStr_Konto4, "", "", LDou_BuchenBetrag, LStr_Text, Text, LStr_Datum, False, False, 0, 0, 0, 0, 0, 11, LStr_Konto3, "", "", "", "", "", "", "", LStr_Konto4, "", "", "", "", "", "", "", LDou_BuchenBetrag, 0, 0, 0, 0, 0, 0, 0, LDou_BuchenBetrag, 0, 0, 0, 0, 0, 0, 0, jTemp_Buchung, LStr_Waehrung, 0, False, "")
                    BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(1, GInt_Sprache).Code, 0, 11, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_BuchenBetrag, LvLetzteBuchungen, jTemp_Buchung)
                Else
                    Agenten_Speak("Betrag", "Ein Betrag muß schon eingegeben werden.", True, True)
                End If
                ' The inputs are cleared after the attempt, so the same amount is not taken over
                ' again by a second click.
                txtBetragVerbindlichkeiten.Text = ""
                Label29.Text = ""
                Refresh()
            End If
            'Neue Liste EBK anzeigen
            KontenPlan_EBK_auflisten()
        End If
    End Sub

    Private Sub Command22_Click(sender As Object, e As EventArgs) Handles btnZurueckVerbindlichkeiten.Click
        Picture5.Visible = False
        Picture4.Visible = True
    End Sub

    Private Sub Command23_Click(sender As Object, e As EventArgs) Handles btnWeiterVerbindlichkeiten.Click
        Picture5.Visible = False
        ' The list is rebuilt before the asset page is shown, so it includes amounts posted on the
        ' liabilities page.
        KontenPlan_EBK_auflisten()
        Picture6.Visible = True
    End Sub

    Private Sub Command27_Click(sender As Object, e As EventArgs) Handles btnZurueckVermoegensaufbau.Click
        Picture6.Visible = False
        Picture5.Visible = True
    End Sub

    Private Sub Command26_Click(sender As Object, e As EventArgs) Handles btnWeiterVermoegensaufbau.Click
        ' The beginner wizard closes with the beginner currency box; the advanced help button uses
        ' cboWaehrungFortgeschrittene.
        EBK_abschluss2(GStr_BuchungsJahr, cboWaehrungEinsteiger.Text)
    End Sub

    Private Sub Command19_Click(sender As Object, e As EventArgs) Handles btnWeiterWillkommen.Click
        ' Wizard pages are Picture3 (welcome), Picture4, Picture5 and Picture6. Each Back or Next
        ' hides one page and shows its neighbour.
        Picture3.Visible = False
        Picture4.Visible = True
    End Sub

    Private Sub Command21_Click(sender As Object, e As EventArgs) Handles btnZurueckBestandskonten.Click
        Picture4.Visible = False
        Picture3.Visible = True
    End Sub

    Private Sub Command20_Click(sender As Object, e As EventArgs) Handles btnWeiterBestandskonten.Click
        Picture4.Visible = False
        Picture5.Visible = True
    End Sub

    ''' <summary>
    ''' Closes the opening balance. It reads the year's totals of the EBK account, books the
    ''' difference to the equity system account, saves the booking year, updates menus and
    ''' recalculates the trial balance. Every step is written to the protocol panel.
    ''' </summary>
    Private Sub EBK_abschluss2(LStr_aktuelles_Jahr As String, LStr_Waehrung As String)
        Dim LInti As Integer
        Dim LStr_Konto, LStr_Konto2 As String
        Dim LInt_OK As Integer
        Dim LDou_EBK_Betrag As Double
        Dim LStr_Konto_ohne4 As String
        Dim LTyp_TagesWerte As TYPE_DEF_TAGESWERTE
        Dim LStr_Konto3 As String
        Dim LStr_Beleg, LStr_Datum As String
        LInti = MsgBox("Wollen Sie wirklich die Eröffnungsbilanz abschließen ? Eine Änderung ist dann nicht mehr durchführbar.", vbYesNo, "EBK abschließen ?")
        If LInti = vbYes Then
            ' The protocol panel is brought forward before any work, so each step's message is
            ' visible while it runs.
            PanProtokol.Visible = True
            PanProtokol.BringToFront()
            Protokoll_EBK("Eröffnungsbilanz wird abgeschlossen")

            ' Document and date for the closing booking come from the advanced tab's fields, even
            ' when called from the beginner wizard.
            LStr_Beleg = txtBeleg.Text
            LStr_Datum = txtDatum.Text

            Protokoll_EBK("Suche EBK-Konto")
            LStr_Konto = KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
            Protokoll_EBK("EBK-Konto ermittelt")

            ' Zeroed first; if Kontolesen throws below, the closing stops before any booking or
            ' saving.
            LTyp_TagesWerte.SOLL = 0
            LTyp_TagesWerte.HABEN = 0

            If Helper.Trim(LStr_Konto) <> "" Then
                LInt_OK = Kontopruefen(LStr_aktuelles_Jahr, LStr_Konto)
                If LInt_OK = True Then
                    Dim datVon, datBis As Date
                    Dim LStr_Konto4 As String, LStr_Text2 As String
                    Dim Result As Boolean, LStr_Konto7_ohne As String
                    Dim LStr_Konto_ohne1 As String
                    'lade Monate
                    Dim LInti2 As Integer
                    Dim strTemp As String
                    Try
                        LInti = 1
                        LInti2 = 12
                        ' The range is 1 January to the last day of December of
                        ' LStr_aktuelles_Jahr, in any language the program is switched to.
                        datVon = New Date(CInt(LStr_aktuelles_Jahr), LInti, 1)
                        datBis = New Date(CInt(LStr_aktuelles_Jahr), LInti2, GIntF_MonatsLaenge(LInti2))

                        strTemp = "00001"
                        LTyp_TagesWerte = Kontolesen(LStr_aktuelles_Jahr, False, LStr_Konto, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse, datVon, datBis, False, False, FIMANDatenbank.GSQLServer, strTemp, "")

                    Catch excpt As Exception
                        Fehler.Anzeige("ERROR", "MonatsAbschluss22_Datum1", excpt, excpt.Message, True, True)
                        btnFertig.Enabled = True
                        Exit Sub
                    End Try

                    '-----------------------------------------------------------------
                    ' Buchungen
                    '-----------------------------------------------------------------

                    LStr_Konto2 = KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer
                    Protokoll_EBK("Kapital-Konto ermittelt")

                    'Kontenkoordinaten für EBK ermitteln
                    LStr_Konto_ohne1 = LeftS(LStr_Konto + "                                                         ", 15)
                    LInti = 0
                    If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne1) = False) Then
                        MsgBox("Dieses Soll-Konto gibt es nicht: " + LStr_Konto, vbCritical, "Fehler")
                        Protokoll_EBK("Dieses Soll-Konto gibt es nicht: " + LStr_Konto)
                    Else
                        GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                        GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                        LInti = 1
                    End If
                    'Kontenkoordinaten für Kapital-Konto ermitteln
                    LStr_Konto_ohne1 = LeftS(LStr_Konto2 + "                                                         ", 15)
                    LInti = 0
                    If (Kontopruefen(GStr_BuchungsJahr, LStr_Konto_ohne1) = False) Then
                        MsgBox("Dieses Haben-Konto gibt es nicht: " + LStr_Konto2, vbCritical, "Fehler")
                        Protokoll_EBK("Dieses Haben-Konto gibt es nicht: " + LStr_Konto2)
                    Else
                        GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                        GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse

                        LInti = 1
                    End If

                    ' The old capital is read as credit minus debit of the EBK account, e.g. HABEN
                    ' 5000, SOLL 3000 gives 2000. It is negative when the debit side is larger.
                    GDou_BILANZKENNZAHL_altes_Kapital = LTyp_TagesWerte.HABEN - LTyp_TagesWerte.SOLL
                    Protokoll_EBK("Eigenkapital ermitteln")

                    'LTyp_TagesWerte für Buchungen nutzen
                    LStr_Konto3 = LStr_Konto
                    LStr_Konto4 = LStr_Konto2
                    LInti = 0
                    LStr_Konto7_ohne = ""
                    LStr_Konto_ohne4 = ""
                    Result = False
                    LStr_Text2 = ""
                    ' Closes the EBK account to zero against equity. Example: SOLL 3000, HABEN
                    ' 5000 gives 2000 booked EBK to equity, so both sides reach 5000. If SOLL is
                    ' larger, the second branch swaps the accounts in JournalZeile. If the two are
                    ' equal, nothing is booked.
                    If LTyp_TagesWerte.SOLL < LTyp_TagesWerte.HABEN Then
                        LDou_EBK_Betrag = LTyp_TagesWerte.HABEN - LTyp_TagesWerte.SOLL

                        Protokoll_EBK("buche " + LStr_Konto + " / " + LStr_Konto2 + " mit Betrag " + Helper.Zahlformat(LDou_EBK_Betrag, , False, LStr_Waehrung))
                        Dim jTemp_Buchung As New FIMANJournal
                        jTemp_Buchung = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum, LStr_Konto, LStr_Konto2, LStr_Konto7_ohne, LStr_Konto_ohne4, LDou_EBK_Betrag, "AB Eigenkapital", "", "", False, False, 0, 0, 0, 0, 0, 13, LStr_Konto3, "", "", "", "", "", "", "", LStr_Konto4, "", "", "", "", "", "", "", LDou_EBK_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_EBK_Betrag, 0, 0, 0, 0, 0, 0, 0, jTemp_Buchung, LStr_Waehrung, LInti, Result, LStr_Text2)
                        BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(1, GInt_Sprache).Code, 0, 13, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_EBK_Betrag, LvLetzteBuchungen, jTemp_Buchung)
                    ElseIf LTyp_TagesWerte.SOLL > LTyp_TagesWerte.HABEN Then
                        LDou_EBK_Betrag = LTyp_TagesWerte.SOLL - LTyp_TagesWerte.HABEN

                        Protokoll_EBK("buche " + LStr_Konto + " / " + LStr_Konto2 + " mit Betrag " + Helper.Zahlformat(LDou_EBK_Betrag, , False, LStr_Waehrung))
                        Dim jTemp_Buchung As New FIMANJournal
                        jTemp_Buchung = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum, LStr_Konto2, LStr_Konto, LStr_Konto7_ohne, LStr_Konto_ohne4, LDou_EBK_Betrag, "AB Eigenkapital", "", "", False, False, 0, 0, 0, 0, 0, 13, LStr_Konto4, "", "", "", "", "", "", "", LStr_Konto3, "", "", "", "", "", "", "", LDou_EBK_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_EBK_Betrag, 0, 0, 0, 0, 0, 0, 0, jTemp_Buchung, LStr_Waehrung, LInti, Result, LStr_Text2)
                        BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(1, GInt_Sprache).Code, 0, 13, True, False, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, LDou_EBK_Betrag, LvLetzteBuchungen, jTemp_Buchung)
                    End If

                    GInt_AbSchluss = 0
                    If GInt_AbSchluss < 2 Then
                        GBoo_Exist = True
                    End If
                    Protokoll_EBK("Buchungsjahr sichern")
                    ' The booking year is saved only after the equity booking, so the stored year
                    ' includes it.
                    BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)

                    'Relationen oeffnen
                    LInt_OK = RelOeffnen()
                    If LInt_OK = False Then
                        Agenten_Speak("EBK", "Datei wird bereits benutzt ! Bitte beenden !", True, True)
                    End If

                    Protokoll_EBK("Die Eröffnungsbilanz ist abgeschlossen !")

                    Menue_Update()
                    Protokoll_EBK("Menues anpassen")
                    formen_schliessen()
                    Protokoll_EBK("Fenster schließen")

                    'Saldenliste aktualisieren
                    GBoo_SaldenListe_BerechnungsPflicht = True
                    Protokoll_EBK("Saldenliste berechnen")
                    SaldenListe_berechnen(GStr_BuchungsJahr, FIMANDatenbank.GSQLServer)

                    Protokoll_EBK("Protokoll kann geschlossen werden")
                    ' The finish button is enabled only after all steps, so the protocol stays
                    ' open until the end.
                    btnFertig.Enabled = True

                    ' Leaving here skips the "account does not exist" message below. That message
                    ' is reached only when Kontopruefen rejects the EBK account; a blank account
                    ' number gives no message.
                    Exit Sub
                End If
                Agenten_Speak("EBK", "Das Konto " + LStr_Konto + " gibt es nicht !", True, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all four grids and the totals from a freshly loaded chart of accounts. It is called
    ''' after each posting and when moving to the last wizard page.
    ''' </summary>
    Public Sub KontenPlan_EBK_auflisten()
        Dim TempSummeAktiva As Double = 0
        Dim TempSummePassiva As Double = 0
        Dim i, k, LInti, LInti2, LInti6 As Integer
        Dim Result As Boolean
        Dim LStr_Konto As String

        Dim LDou_Konto_Summe As Double
        Dim LInt_SoHa As Integer

        ' The grids are cleared first because this method runs repeatedly and would otherwise add
        ' rows twice.
        dgvBestandskonten.Rows.Clear()
        dgvVerbindlichkeiten.Rows.Clear()
        dgvAktiva.Rows.Clear()
        dgvPassiva.Rows.Clear()

        KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

        If IsNothing(KontoDB) = False Then
            ' Walks account classes 0 to 9 and rows 0 to 330 inclusive. Progress is 100*k/9
            ' rounded, e.g. class 4 gives 44 and class 9 gives 100.
            For k = 0 To 0 + (1 * 9)
                FortschrittsAnzeige(0 + CInt((100 * k) / 9))

                For i = 0 To (0 + (1 * 330))
                    If IsNothing((KontoDB(i, k))) = False Then
                        If (KontoDB(i, k).Konto_belegt = 1) Then
                            'Kontoart ermitteln
                            LInt_SoHa = T_BilanzGliederung_Art(KontoDB(i, k).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART3
                            ' Only occupied accounts with ABSCHLUSS_AUF = 0 are listed. ART3 = 0
                            ' goes to assets, ART3 = 1 goes to liabilities, and any other value is
                            ' skipped.
                            LInti6 = T_BilanzGliederung_Art(KontoDB(i, k).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                            If LInti6 = 0 Then
                                LStr_Konto = KontoDB(i, k).Nummer
                                'Summen ermitteln
                                LDou_Konto_Summe = 0
                                Result = SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, i, k)
                                If Result = True Then
                                    ' The balance is shown as an absolute value, so the totals
                                    ' below add only non-negative amounts.
                                    LDou_Konto_Summe = Math.Abs(T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN)
                                End If
                                If LInt_SoHa = 0 Then
                                    TempSummeAktiva = TempSummeAktiva + LDou_Konto_Summe
                                    LInti = LInti + 1
                                    dgvBestandskonten.Rows.Add(Kontoanzeige(i, k), KontoDB(i, k).Kurzzeichen, Helper.Zahlformat(LDou_Konto_Summe))
                                    dgvAktiva.Rows.Add(Kontoanzeige(i, k), KontoDB(i, k).Kurzzeichen, Helper.Zahlformat(LDou_Konto_Summe))
                                ElseIf LInt_SoHa = 1 Then
                                    TempSummePassiva = TempSummePassiva + LDou_Konto_Summe
                                    LInti2 = LInti2 + 1

                                    dgvVerbindlichkeiten.Rows.Add(Kontoanzeige(i, k), KontoDB(i, k).Kurzzeichen, Helper.Zahlformat(LDou_Konto_Summe))
                                    dgvPassiva.Rows.Add(Kontoanzeige(i, k), KontoDB(i, k).Kurzzeichen, Helper.Zahlformat(LDou_Konto_Summe))
                                End If
                            End If
                        End If
                    Else
                        ' An empty slot in KontoDB is reported and skipped; the loop continues.
                        Info_Zeile("Warning", "Das Konto (Zeile:" + i.ToString + " / Klasse:" + k.ToString + " ) kann nicht gelesen werden.")
                    End If

                Next i

            Next k
        Else ' Liste konnte nicht gelesen werden
        End If

        Label41.Text = Helper.Zahlformat(TempSummeAktiva)
        Label43.Text = Helper.Zahlformat(TempSummePassiva)

        ' Only one difference label is filled. Example: assets 8000 and liabilities 5000 show 3000
        ' in Label34 and leave Label33 empty. Equal totals show zero in Label34.
        If TempSummeAktiva < TempSummePassiva Then
            Label33.Text = Helper.Zahlformat(Math.Abs(TempSummePassiva) - Math.Abs(TempSummeAktiva))
            Label34.Text = ""
        Else
            Label33.Text = ""
            Label34.Text = Helper.Zahlformat(Math.Abs(TempSummeAktiva) - Math.Abs(TempSummePassiva))
        End If

        FortschrittsAnzeigeOff()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the main window's toolbar texts and groups are reset whenever
    ''' this form comes to the front.
    ''' </summary>
    Private Sub Eröffnungsbilanz_Buchen_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim BoxAnsicht As FIMANAnsicht = New FIMANAnsicht
        BoxAnsicht.Titel = My.Resources.SpracheRessource.strEroeffnungsbilanz
        BoxAnsicht.TabStart = True
        BoxAnsicht.GroupModul = True
        BoxAnsicht.GroupEditieren = True
        BoxAnsicht.GroupEditierenNeu = True
        BoxAnsicht.GroupEditierenHinzufuegen = True
        BoxAnsicht.GroupAktionen = True
        BoxAnsicht.TextExit = "Speichern und beenden"
        BoxAnsicht.TextNeu = "neue Buchung beginnen"
        BoxAnsicht.TextHinzufuegen = "Buchung durchführen"
        BoxAnsicht.TextAendern = ""
        BoxAnsicht.TextLoeschen = ""
        BoxAnsicht.GroupAktion1 = True
        BoxAnsicht.GroupAktion2 = True
        BoxAnsicht.TextAktion1 = "neues Konto"
        BoxAnsicht.TextAktion2 = "EBK abschließen"
        BoxAnsicht.GroupAktualisieren = True
        BoxAnsicht.GroupHilfe = True
        BoxAnsicht.GroupEditierenAendern = False
        BoxAnsicht.GroupEditierenLoeschen = False
        My.Forms.Hauptmenue_MDIForm.SetMode(BoxAnsicht)

        My.Forms.Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strEroeffnungsbilanz, Modul.FIBU, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' Column widths are stored under fixed keys per grid. Errors are only reported, so the form
    ''' still closes.
    ''' </summary>
    Private Sub Eröffnungsbilanz_Buchen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Helper.SpaltenBreite_speichern_Tabelle("EBKAktiva", dgvAktiva)
            Helper.SpaltenBreite_speichern_Tabelle("EBKBestandskonten", dgvBestandskonten)
            Helper.SpaltenBreite_speichern_Tabelle("EBKPassiva", dgvPassiva)
            Helper.SpaltenBreite_speichern_Tabelle("EBKVerbindlichkeiten", dgvVerbindlichkeiten)
            Helper.SpaltenBreite_speichern_Tabelle("EBKletzteBuchungen", LvLetzteBuchungen)

            TabSteuerungRemove(pForm, tp)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "EBK_buchen_FormClosing", ex, ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Applies colours, fonts and button styles to every panel, grid and tab of the form. Double
    ''' buffering is switched on first.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me)

        FIMANFarben.SchriftanpassungenAlle(Me)

        FIMANFarben.TitelAnpassung(lblTitelWillkommen)

        FIMANFarben.ListViewAnpassung(dgvBestandskonten, False)
        FIMANFarben.ListViewAnpassung(dgvVerbindlichkeiten, False)
        FIMANFarben.ListViewAnpassung(dgvAktiva, False)
        FIMANFarben.ListViewAnpassung(dgvPassiva, False)
        FIMANFarben.ListViewAnpassung(LvLetzteBuchungen, True)

        FIMANFarben.TabAnpassungen(QTabControl1)

        FIMANFarben.ListBoxAnpassung(LbEBKAktivitaeten, True)

        FIMANFarben.TabPageAnpassung(QTabPage1, True)
        FIMANFarben.TabPageAnpassung(QTabPage2, True)
        FIMANFarben.TabPageAnpassung(QTabPage3, True)
        FIMANFarben.TabPageAnpassung(QTabPage4, True)
        FIMANFarben.TabPageAnpassung(QTabPage5, True)
        FIMANFarben.TabPageAnpassung(QTabPage6, True)

        VSTab1_Fortgeschrittene.BackColor = Tablet_Backcolor(FormArt.Standard)
        VSTab2_Beginner.BackColor = Tablet_Backcolor(FormArt.Standard)
        PanProtokol.BackColor = Tablet_Backcolor(FormArt.Standard)


        FIMANFarben.ButtonAnpassung(btnKalenderFortgeschrittene)
        FIMANFarben.ButtonAnpassung(btnHilfeZwischenspeichern)
        FIMANFarben.ButtonAnpassung(btnHilfeBuchungenDurchfuehren)
        FIMANFarben.ButtonAnpassung(btnHilfeEBKAbschliessen)
        FIMANFarben.ButtonAnpassung(btnKontoHabenFortgeschrittene)
        FIMANFarben.ButtonAnpassung(btnWeiterWillkommen)

        FIMANFarben.ButtonAnpassung(btnKontoSollFortgeschrittene)
        FIMANFarben.ButtonAnpassung(btnWeiterBestandskonten)
        FIMANFarben.ButtonAnpassung(btnZurueckBestandskonten)

        FIMANFarben.ButtonAnpassung(btnZurueckVerbindlichkeiten)
        FIMANFarben.ButtonAnpassung(btnWeiterVerbindlichkeiten)
        FIMANFarben.ButtonAnpassung(btnSummeUebernehmenSoll)
        FIMANFarben.ButtonAnpassung(btnSummeUebernehmenHaben)
        FIMANFarben.ButtonAnpassung(btnWeiterVermoegensaufbau)
        FIMANFarben.ButtonAnpassung(btnZurueckVermoegensaufbau)

        FIMANFarben.ButtonAnpassung(btnEBKFuerFortgeschritteneVerwenden)
        FIMANFarben.ButtonAnpassung(Command29)
        FIMANFarben.ButtonAnpassung(btnHilfeBilanzgliederungAnpassen)
        FIMANFarben.ButtonAnpassung(btnHilfeKontenplanAnpassen)
    End Sub
End Class
