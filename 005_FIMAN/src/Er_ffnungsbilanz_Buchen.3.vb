Imports FIMANHost
Imports System.Drawing.Printing
Imports FIMAN_PrintListViewVB
Imports FIMANFassade


Partial Public Class Eröffnungsbilanz_Buchen
    Inherits Form

    Private Sub Eröffnungsbilanz_Buchen_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        pForm = TabSteuerung(pForm, Me, tp)

        Call Info_Zeile("INFO", "Die Eröffnungsbilanz wurde aufgerufen.", "", False)

        GBoo_Fenster_Ansicht_Eröffnungsbilanz_buchen = True

        Call Unload_Start_Assistent()

        Dim FileNr As Integer

        ' Hilfe bei Aufruf anzeigen
        MInt_AssistentenTitel_Window = INIFile.Auslesen("Fenster", Me.Name + "_HILFE_ART", 0, 0)

        Call Texte_anzeigen_Eröffnungsbilanz_buchen()

        ' Only day and month are kept. For example, on the 15th of March this gives "15.03"; the
        ' year comes from GStr_BuchungsJahr.
        txtDatum.Text = LeftS(Format$(Now, "dd.MM.yyyy"), 5)
        txtBeleg.Text = "EBK"
        txtText1.Text = "Anfangsbestand"

        ' Buchungsjahr angeben
        FileNr = FreeFile()
        Call RelJournal(FileNr, FIMANParameter.GStr_BuchungsJahr)

        ' KontoDB is indexed row first, then class, the same order used in Konten_listen.
        label5.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, _
                                             GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer

        label6.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, _
                                    GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer

        label7.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, _
                                    GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer

        label8.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, _
                                    GInt_Koordinaten_SBK2).Nummer

        Call Lastbuchen_List(FIMANParameter.GStr_BuchungsJahr, LvLetzteBuchungen, FIMANDatenbank.GSQLServer)

        Call Konten_listen()

        Picture3.Visible = True

        ' The load continues even when the file is already in use. Only the two global flags
        ' record the failure.
        If RelOeffnen() = False Then
            MsgBox("Datei wird bereits benutzt ! Bitte beenden !", MsgBoxStyle.Exclamation, "Fehler !")
            GBoo_Exist = False
            GInt_AbSchluss = 0
        End If

        KontenPlan_EBK_auflisten()

        ' Only the values 0 and 1 are handled. Any other value leaves both tabs as they were.
        If FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = 0 Then
            VSTab1_Fortgeschrittene.Visible = False
            VSTab2_Beginner.Visible = True
        ElseIf FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = 1 Then
            VSTab1_Fortgeschrittene.Visible = True
            VSTab2_Beginner.Visible = False
        End If

        Call Helper.SpaltenBreite_laden_Tabelle("EBKAktiva", dgvAktiva)
        Call Helper.SpaltenBreite_laden_Tabelle("EBKBestandskonten", dgvBestandskonten)
        Call Helper.SpaltenBreite_laden_Tabelle("EBKPassiva", dgvPassiva)
        Call Helper.SpaltenBreite_laden_Tabelle("EBKVerbindlichkeiten", dgvVerbindlichkeiten)
        Call Helper.SpaltenBreite_laden_Tabelle("EBKletzteBuchungen", LvLetzteBuchungen)

        ' Auflisten der in der Bilanzierung zulässigen Währungen
        Waehrungen_auflisten()

        Call OKOFF()

    End Sub

    Private Sub Konten_listen()

        cboKontoSoll.Items.Clear()
        cboKontoHaben.Items.Clear()

        ' This replaces the shared chart of accounts in FIMANKontenplan.KontoDB. The lists
        ' therefore also show accounts created through EBK_neues_Konto.
        FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

        ' Kontenplan in Listfeld listen
        If IsNothing(FIMANKontenplan.KontoDB) = False Then

            Dim y As Integer
            Dim x As Integer

            ' The chart is held as 10 classes of 331 rows each. Progress runs from 0 to 100 over
            ' the classes; for example, y = 4 gives CInt(44.4) = 44.
            For y = 0 To 9

                Call FortschrittsAnzeige(0 + CInt(100 * y / 9))

                For x = 0 To 330

                    ' Every empty slot in the array logs its own warning line. Only slots with
                    ' Konto_belegt = 1 are offered as accounts.
                    If IsNothing(FIMANKontenplan.KontoDB(x, y)) = False Then

                        If FIMANKontenplan.KontoDB(x, y).Konto_belegt = 1 Then

                            cboKontoSoll.Items.Add(Kontoanzeige(x, y))
                            cboKontoHaben.Items.Add(Kontoanzeige(x, y))

                        End If

                    Else

                        Call Info_Zeile("Warning", _
                                        "Das Konto (Zeile:" & x.ToString & " / Klasse:" & y.ToString & " ) kann nicht gelesen werden.", _
                                        "", False)

                    End If

                Next

            Next

        Else
            ' keine Konten in DB
        End If

        Call FortschrittsAnzeigeOff()

    End Sub

    Public Sub Hilfe_Assistent()

        Dim FAufgabe As New AssistentAllgemein

        FAufgabe.ModulName = "Assistent für 'Eröffnungsbilanz'"
        FAufgabe.ModulVerwendung = "'Eröffnungsbilanz' verwenden"
        FAufgabe.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Eröffnungsbilanz'"

        FAufgabe.Info = "Sie müssen vor dem Anlegen der Eröffnungsbilanz eine Bilanzgliederung auswählen. " & _
                        "Anschließend laden Sie einen eigenen oder vorhandenen Kontenplan, oder legen einen " & _
                        "Kontenplan selber an. " & _
                        "Rechts sehen Sie die vorhandenen EBK, SBK, GuV und EK-Konten. Bitte führen Sie hier " & _
                        "nur Buchungen für die Eröffnungsbilanz. Sie müssen eine Eröffnungsbilanz nicht sofort " & _
                        "abschließen, sondern können diese 'zwischenspeichern'."

        FAufgabe.OfflineHilfe = "OFFLINE_HILFE_Eroeffnungsbilanz_Buchen"

        FAufgabe.Show()
        Call Vordergrund(FAufgabe, VordergrundArt.BringToFront)

    End Sub

    Sub Texte_anzeigen_Eröffnungsbilanz_buchen()
        'TAB0

        Bezeichnung5.Text = "Datum"
        Bezeichnung6.Text = "Beleg"
        Bezeichnung1.Text = "Konto Soll"
        Bezeichnung2.Text = "Konto Haben"
        Bezeichnung3.Text = "Betrag"
        Bezeichnung4.Text = "Buchungstext"
        Label11a.Text = "Bitte beachten Sie, daß Sie AKTIV an EBK buchen, bzw. EBK an PASSIV (die Konten können Sie hier ersehen) !!"
        Label12a.Text = "Anmerkung: Hier wird nur die Eröffnungsbilanz gebucht !"


        Label1.Text = "EBK"
        Label2.Text = "GuV"
        Label3.Text = "Eigenkapital"
        Label4.Text = "SBK"


    End Sub

    Sub Modul_beenden()

        ' The save runs before the close attempt. The data is saved even when a running
        ' calculation keeps the form open.
        EBK_speichern2(FIMANParameter.GStr_BuchungsJahr)
        EBKForm_schliessen()

    End Sub

    Sub EBKForm_schliessen()

        ' Closing is refused while a booking runs, so the global booking coordinates are not left
        ' half-set.
        If MBoo_Berechnung_laeuft = False Then

            Me.Close()
        Else
            Agenten_Speak("Eröffnungsbilanz", _
                           "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", _
                           True, True)
        End If

    End Sub

    Public Sub EBK_Einzelbuchung_durchfuehren()

        Call OKON()

        ' Einzelbuchung durchführen
        EBK_Einzelbuchen2()
        cboKontoSoll.Focus()

        ' EBK_Einzelbuchen2 leaves by Exit Sub or Return on a refused prompt, so OKOFF still runs
        ' afterwards.
        Call OKOFF()


    End Sub

    Public Sub EBK_Hilfe()

    End Sub

    Public Sub EBK_abschließen_Ribbon()

        ' Bilanzfertigstellung durchführen
        EBK_abschluss2(FIMANParameter.GStr_BuchungsJahr, cboWaehrungFortgeschrittene.Text)

    End Sub

    Public Sub Image7_Click()

        Call KI.Chat_Eingabe("journal")
    End Sub

    Public Sub Image8_Click()

        Call KurzKontenPlan_Modal_aufrufen(False)

    End Sub

    Public Sub EBK_neues_Konto()

        Call FIMAN_Professional.Neues_Konto_anlegen_aufrufen(False)
        ' The chart is reloaded so the new account appears in both combo boxes.
        Call Konten_listen()
        Refresh()

    End Sub

    Private Sub EBK_Einzelbuchen2()

        ' The default currency setting is compared one higher than the index used to look up the
        ' currency name. The booking itself uses the currency text from
        ' cboWaehrungFortgeschrittene.
        If Help.Waehrung_Nr + 1 <> FIMANWaehrung.GInt_Währung_Vorgabe_Buchen Then

            If MsgBox("Sind Sie sicher, doch die Währung " & FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr) & " zu nehmen ?", _
                      vbYesNo, _
                      "Währungs-Prüfung") = vbNo Then Exit Sub

        End If

        ' Only the exact text "01.01" skips the prompt. The default set at load is today's day and
        ' month, so it asks on every day but the first of January.
        If txtDatum.Text <> "01.01" Then

            If MsgBox("Sind Sie sicher, dass Sie nicht den 01.01. verwenden möchten?", vbYesNo, "Datums-Prüfung") = MsgBoxResult.No Then Exit Sub

        End If

        ' The flag is set only after both confirmation prompts, so their early exits need no
        ' reset. Every later exit must set it back to False, or EBKForm_schliessen refuses to
        ' close the form.
        MBoo_Berechnung_laeuft = True

        ' alle Konten schliessen
        Call konten_schliessen()

        Dim intError As Integer = 0

        Dim LStr_KontoSoll As String
        Dim LStr_KontoHaben As String
        Dim LDbl_Betrag As Double
        Dim LStr_Text1 As String
        Dim LStr_Text2 As String
        Dim LStr_Text3 As String

        Dim STr_währungKurzform As String = cboWaehrungFortgeschrittene.Text

        ' ** Soll-Prüfung **
        Dim LStr_KontoSollEingabe As String = LeftS(cboKontoSoll.Text & "                                                         ", 15)

        ' Kontopruefen leaves the found account's row and class in
        ' FIMANParameter.GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse. Code after each call
        ' reads those values, so the calls must not be reordered. `And` evaluates both sides, so
        ' the lookup runs even for blank input.
        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoSollEingabe) = True And Trim(LStr_KontoSollEingabe) <> "" Then

            cboKontoSoll.Text = LStr_KontoSollEingabe
            intError = 1

        Else
            ' kein Konto mit dieser Nr. vorhanden
            Info_Zeile("Fehler", "Dieses Konto gibt es nicht !", "", False)
            cboKontoSoll.Focus()
            intError = 0

        End If

        ' ** Haben-Prüfung **
        Dim LStr_KontoHabenEingabe As String = LeftS(cboKontoHaben.Text & "                                                         ", 15)

        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoHabenEingabe) = True And Trim(LStr_KontoHabenEingabe) <> "" Then

            cboKontoHaben.Text = LStr_KontoHabenEingabe
            intError = intError + 1

        Else
            ' kein Konto mit dieser Nr. vorhanden
            Info_Zeile("Fehler", "Dieses Konto gibt es nicht !", "", False)
            cboKontoHaben.Focus()
            intError = 0

        End If

        ' Betrag wurde angegeben ?
        ' angegebener Betrag ist Dezimalzahl ?
        If IsNumeric(txtBetrag.Text) = False Then
            Agenten_Speak("Betrag", "Es wurde kein korrekter Betrag eingegeben.", True, True)
            MBoo_Berechnung_laeuft = False
            Return
        End If

        ' This is reached only when both accounts passed. A valid debit gives 1 and a valid credit
        ' adds 1, but an invalid credit resets to 0. A bad debit with a good credit ends at 1, so
        ' nothing is booked.
        If intError = 2 Then

            Dim LStr_BelegNr As String = txtBeleg.Text
            LStr_KontoSoll = cboKontoSoll.Text
            LStr_KontoHaben = cboKontoHaben.Text
            LDbl_Betrag = Convert.ToDouble(txtBetrag.Text)
            Dim LStr_Datum As String = txtDatum.Text
            LStr_Text1 = txtText1.Text
            LStr_Text2 = txtText2.Text
            LStr_Text3 = txtText3.Text

            ' Konto Soll auf 15 Stellen verlängern und in Buchungs-Datum überführen
            Dim LStr_KontoSollGeprueft As String = LeftS(LStr_KontoSoll & "                                                         ", 15)

            ' jetzt Konto-Prüfung
            intError = 0

            ' The credit check at 293 overwrote GInt_Konto_Suche_Zeile and
            ' GInt_Konto_Suche_Klasse, so the debit account is searched again here to get its own
            ' coordinates before they are stored in ox1/oy1.
            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoSollGeprueft) = False Then

                ' Fehler: Konto nicht vorhanden
                MsgBox("Dieses Konto gibt es nicht!", vbCritical, "Fehler")

            Else
                ' Hauptkonto speichern

                GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse

                ' Zeiger auf Hauptkonto gesetzt

                intError = 1

            End If
            ' Konto Haben auf 15 Stellen verlängern und in Buchungs-Datum überführen
            Dim LStr_KontoHabenGeprueft As String = LeftS(LStr_KontoHaben & "                                                         ", 15)

            ' jetzt Konto-Prüfung
            intError = 0

            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoHabenGeprueft) = False Then

                ' Fehler: Konto nicht vorhanden
                MsgBox("Dieses Konto gibt es nicht!", vbCritical, "Fehler")

            Else

                GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse

                ' Zeiger auf Hauptkonto gesetzt

                ' weiter zur BUCHENROUTINE
                intError = 1

            End If

            ' Buchen
            If LDbl_Betrag > 0 Then

                ' Neues Journal
                Dim Journalzeile As New FIMANJournal
                ' Only positive amounts reach the journal. Zero or negative input passes IsNumeric
                ' but books nothing.
                Dim NV_intProzent_izM As Integer = 0
                Dim NV_intProzent As Integer = 0
                Dim NV_intEBene As Integer = 11
                Dim NV_strEKonto As String = ""
                Dim NV_strAKonto As String = ""
                Dim NV_CBool_Sachbuchung As Boolean = False
                Dim NV_CStr_Kostenstelle As String = ""

                Journalzeile = FIBU_Modul.JournalZeile(FIMANParameter.GStr_BuchungsJahr,
                                            0, 0,                               ' automatische Beleg-Nr., Journal.id
                                            LStr_BelegNr,                       ' Belegziffer
                                            LStr_Datum,                         ' Datum
                                            LStr_KontoSoll,
                                            LStr_KontoHaben,
                                            NV_strEKonto,                       ' keine Gesamteinkaufspreise (EKTOTAL)
                                            NV_strAKonto,                       ' keine Gesamtverkaufspreise (AKTOTAL)
                                            LDbl_Betrag,
                                            LStr_Text1,
                                            LStr_Text2,
                                            LStr_Text3,
                                            False,
                                            False,
                                            0,
                                            0,
                                            0,
                                            0,
                                            NV_intProzent,
                                            NV_intEBene,
                                            LStr_KontoSoll,
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            LStr_KontoHaben,
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            "",
                                            LDbl_Betrag,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            LDbl_Betrag,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            0,
                                            Journalzeile,
                                            STr_währungKurzform,
                                            NV_intProzent_izM,
                                            NV_CBool_Sachbuchung,
                                            NV_CStr_Kostenstelle)


                ' Buchen receives each account as class then row (oy before ox), while KontoDB is
                ' indexed row then class.
                Buchen(FIMANParameter.GStr_BuchungsJahr,
                       1,
                       GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code,
                       NV_intProzent,
                       NV_intEBene,
                       True,
                       False,
                       GInt_BuchenKoordinaten_oy1,
                       GInt_BuchenKoordinaten_ox1,
                       GInt_BuchenKoordinaten_oy2,
                       GInt_BuchenKoordinaten_ox2,
                       LDbl_Betrag,
                       LvLetzteBuchungen,
                       Journalzeile)

            End If

            ' The fields are reset even when the amount was zero or negative and nothing was
            ' booked. Checked boxes keep their values for the next entry.
            If Not (Check1.Checked) Then
                cboKontoSoll.Text = ""
            End If

            If Not (Check2.Checked) Then
                cboKontoHaben.Text = ""
            End If

            If Not (Check3.Checked) Then

                txtText1.Text = ""
                txtText3.Text = ""
                txtText2.Text = ""

            End If

            txtBetrag.Text = ""

            ' ** Ausgabe aktualisieren **
            Refresh()

        End If

        MBoo_Berechnung_laeuft = False

    End Sub

    Sub EBK_neu()
        cboKontoSoll.Text = ""
        cboKontoHaben.Text = ""
        txtBetrag.Text = ""
        txtText1.Text = ""
        ' Clearing the date and the voucher means the next single entry asks for the 01.01
        ' confirmation.
        txtDatum.Text = ""
        txtBeleg.Text = ""
        txtText3.Text = ""
        txtText2.Text = ""
        cboWaehrungFortgeschrittene.Text = Konstanten.Waehrung_Standard()


        ' ** Ausgabe aktualisieren **
        Refresh()
    End Sub

    Private Sub Command28_Click(sender As Object, e As EventArgs) Handles btnEBKFuerFortgeschritteneVerwenden.Click

        VSTab2_Beginner.Visible = False
        VSTab1_Fortgeschrittene.Visible = True

    End Sub

    Private Sub Command29_Click(sender As Object, e As EventArgs) Handles Command29.Click

        VSTab1_Fortgeschrittene.Visible = False
        VSTab2_Beginner.Visible = True

    End Sub

    Private Sub label5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles label5.LinkClicked

        ' Konto angeklickt -> Aktives Konto löschen -> Konto-Auszug löschen
        KontoAuszug_schliessen()

    End Sub

    Private Sub label6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles label6.LinkClicked
        ' Konto angeklickt -> Aktives Konto löschen -> Konto-Auszug löschen
        KontoAuszug_schliessen()

    End Sub

    Private Sub label7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles label7.LinkClicked
        ' Konto angeklickt -> Aktives Konto löschen -> Konto-Auszug löschen
        KontoAuszug_schliessen()

    End Sub

    Private Sub label8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles label8.LinkClicked
        ' Konto angeklickt -> Aktives Konto löschen -> Konto-Auszug löschen
        KontoAuszug_schliessen()

    End Sub

    Public Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_Eroeffnungsbilanz_Buchen")

    End Sub

    ''' <summary>
    ''' The takeover button's visibility changes only when the account exists and is in use.
    ''' Otherwise it keeps the state from the previous click.
    ''' </summary>
    Private Sub Gitter1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBestandskonten.CellClick

        Dim LStr_Konto As String = ""

        ' Kontonummer in Label im Abschlußbereich holen
        LStr_Konto = dgvBestandskonten.SelectedCells.Item(0).Value
        ' For strings, comparing with Nothing is also true for "", so a null or empty cell both
        ' end as "".
        If LStr_Konto = Nothing Then

            LStr_Konto = ""

        End If

        Label22.Text = LStr_Konto

        ' A local Double starts at 0 on every click, which the double-posting check relies on.
        Dim TDblSaldoBestandskonto As Double

        ' Noch nicht verbuchten Betrag des Kontos in die Steuerung auslegen

        ' Kontenexistenz checken
        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) = False Then

        Else

            ' Nullwert checken (keine Auswertung nötig)
            If IsNothing(FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse)) = False Then

                ' belegt ?
                If FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Konto_belegt = 1 Then

                    ' Summen ermitteln
                    If SaldenListe_Summen_ermitteln(FIMANParameter.GStr_BuchungsJahr,
                                                    FIMANParameter.GInt_Konto_Suche_Zeile,
                                                    FIMANParameter.GInt_Konto_Suche_Klasse) = True Then
                        ' Berechnung des noch nicht verbuchten Betrag des Kontos in die Steuerung auslegen ()
                        TDblSaldoBestandskonto = T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN

                    Else
                        ' keine Summenermittlung ('soll')
                    End If

                    ' Kontostand <> 0,00 --> nur dann darf ein Kontostand übernommen werden,
                    ' ansonsten kann es zu einer Doppelbuchung kommen !
                    If TDblSaldoBestandskonto <> 0 Then

                        ' A non-zero balance means this account was already taken over. Hiding the
                        ' button blocks a second posting of the same opening amount; a correction
                        ' needs a reversal entry.
                        btnSummeUebernehmenSoll.Visible = False
                        Agenten_Speak("Doppelbuchung",
                                      "Sorry, aber dieser Wert wurde bereits verbucht. " & _
                                      "Daher kann hierzu keine Buchung mehr erfolgen. " & _
                                      "Eine Korrektur muß manuell über eine Stornobuchung erfolgen.",
                                      True, True)

                    Else
                        ' noch nicht gebucht (einziger zulässiger Wert)
                        btnSummeUebernehmenSoll.Visible = True
                        txtBetragBestandskonten.Focus()

                    End If


                Else

                    ' Konto nicht belegt
                    ' --> keine Tätigkeit

                End If

                ' Folgetätigkeiten müssen bei '1' abgewickelt werden

            Else

                Call Info_Zeile("Warning", _
                                "Das Konto (Zeile:" & FIMANParameter.GInt_Konto_Suche_Zeile.ToString & " / Klasse:" & FIMANParameter.GInt_Konto_Suche_Klasse.ToString & " ) kann nicht gelesen werden.", _
                                "", False)

            End If

        End If

    End Sub

    Private Sub Gitter2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVerbindlichkeiten.CellClick

        Dim LStr_Konto As String = dgvVerbindlichkeiten.SelectedCells.Item(0).Value
        Label29.Text = LStr_Konto

        Dim TDblSaldoBestandskonto As Double

        ' Sonderfall EIGENKAPITAL
        If Trim(LStr_Konto) = Trim(FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, _
                                          GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer) Then

            btnSummeUebernehmenHaben.Visible = False
            Agenten_Speak("Eigenkapital",
                          "Sorry, aber das Eigenkapital wird berechnet. Hier können " & _
                          "Sie keinen Wert eingeben.",
                          True, True)

        Else
            ' kein Eigenkapital, sondern alle anderen Konten

            ' Noch nicht verbuchten Betrag des Kontos in die Steuerung auslegen

            ' Kontenexistenz checken
            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) = False Then

            Else

                ' Nullwert checken (keine Auswertung nötig)
                If IsNothing(FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse)) = False Then

                    ' belegt ?
                    If FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Konto_belegt = 1 Then

                        ' Summen ermitteln
                        If SaldenListe_Summen_ermitteln(FIMANParameter.GStr_BuchungsJahr,
                                                        FIMANParameter.GInt_Konto_Suche_Zeile,
                                                        FIMANParameter.GInt_Konto_Suche_Klasse) = True Then
                            ' Berechnung des noch nicht verbuchten Betrag des Kontos in die Steuerung auslegen ()
                            TDblSaldoBestandskonto = T_SaldenListe_Saldo.SUMME_SOLL - _
                                                     T_SaldenListe_Saldo.SUMME_HABEN

                        Else
                            ' keine Summenermittlung ('soll')
                        End If

                        ' Kontostand <> 0,00 --> nur dann darf ein Kontostand übernommen werden,
                        ' ansonsten kann es zu einer Doppelbuchung kommen !
                        If TDblSaldoBestandskonto <> 0 Then

                            btnSummeUebernehmenHaben.Visible = False
                            Agenten_Speak("Eröffnungsbilanz",
                                          "Sorry, aber dieser Wert wurde bereits verbucht. " & _
                                          "Daher kann hierzu keine Buchung mehr erfolgen. " & _
                                          "Eine Korrektur muß manuell über eine Stornobuchung erfolgen.",
                                          True, True)

                        Else
                            ' noch nicht gebucht (einziger zulässiger Wert)
                            btnSummeUebernehmenHaben.Visible = True
                            txtBetragVerbindlichkeiten.Focus()

                        End If


                    Else

                        ' Konto nicht belegt
                        ' --> keine Tätigkeit

                    End If

                    ' Folgetätigkeiten müssen bei '1' abgewickelt werden

                Else

                    Call Info_Zeile("Warning", _
                                    "Das Konto (Zeile:" & FIMANParameter.GInt_Konto_Suche_Zeile.ToString & " / Klasse:" & FIMANParameter.GInt_Konto_Suche_Klasse.ToString & " ) kann nicht gelesen werden.", _
                                    "", False)

                End If

            End If


        End If ' no Eigenkapital


    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs)

        Call EBK_Einzelbuchung_durchfuehren()

    End Sub

    Private Sub btnNeuesKonto_Click(sender As Object, e As EventArgs)
        Call EBK_neues_Konto()
    End Sub

    Private Sub btnHilfe_Click(sender As Object, e As EventArgs)

        Call EBK_Hilfe()

    End Sub

    Private Sub Command24_Click(sender As Object, e As EventArgs) Handles btnSummeUebernehmenSoll.Click

        Dim STr_Text As String
        Dim KStr1 As String
        Dim KStr2 As String
        Dim intFrage As Integer

        STr_Text = "Anmerkung: Nach der Übernahme eines Wertes, kann hier keine Änderung mehr vorgenommen werden. " & _
                   "Wollen Sie den Wert wirklich übernehmen ?"

        ' Nachfrage beim Anwender
        intFrage = MsgBox(STr_Text, vbYesNo, "Wert übernehmen")

        Dim STr_währungKurzform As String

        Dim sntEBener As Integer

        ' The value 6 is the Yes result of MsgBox.
        If intFrage = 6 Then

            Dim LStr_BelegNr As String
            Dim LStr_KontoSoll As String
            Dim LStr_KontoHaben As String
            Dim LDbl_Betrag As Double
            Dim LStr_Datum As String
            Dim LStr_Text1 As String
            Dim LStr_Text2 As String
            Dim LStr_Text3 As String

            ' *** KONTO 1
            KStr1 = Label22.Text
            ' The selected account is debited against the EBK account, matching the rule shown in
            ' Label11a: asset to EBK.
            KStr2 = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, _
                                               GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer

            ' Answering No here leaves without booking and without relisting the accounts.
            If Help.Waehrung_Nr + 1 <> FIMANWaehrung.GInt_Währung_Vorgabe_Buchen Then

                If MsgBox("Sind Sie sicher, doch die Währung " & FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr) & " zu nehmen ?", _
                          vbYesNo, _
                          "Währungs-Prüfung") = vbNo Then Exit Sub

            End If

            ' The currency for the takeover comes from the beginner combo box, not the advanced
            ' one.
            STr_währungKurzform = cboWaehrungEinsteiger.Text
            ' alle Konten schliessen
            Call konten_schliessen()
            Dim intError As Integer = 0

            LStr_KontoSoll = LeftS(KStr1 & "                                                         ", 15)

            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoSoll) And Helper.Trim(LStr_KontoSoll) <> "" Then

                ' Kontrollübergabe an Kontonummer 1
                KStr1 = LStr_KontoSoll
                intError = 1

            Else
                ' kein Konto mit dieser Nr. vorhanden
                Agenten_Speak("Kontofehler",
                              "Das Konto " & KStr1 & " gibt es nicht !", _
                              True, False)
                intError = 0

            End If

            'Konto 2
            LStr_KontoHaben = LeftS(KStr2 & "                                                         ", 15)

            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoHaben) And Trim(LStr_KontoHaben) <> "" Then

                ' Kontrollübergabe an Kontonummer 2
                KStr2 = LStr_KontoHaben
                intError = intError + 1

            Else
                ' kein Konto mit dieser Nr. vorhanden
                Agenten_Speak("Kontofehler",
                              "Das Konto " & KStr2 & " gibt es nicht !", _
                              True, False)
                intError = 0

            End If

            ' prüfen ob Betrag angegeben
            If IsNumeric(txtBetragBestandskonten.Text) = False Then
                ' *Fehler bei der Eingabe des Betrags*
                Agenten_Speak("Betrag",
                              "Bitte einen korrekten Betrag eingeben.", True, True)
                ' Leaving here skips the relisting at 980. Unlike the single entry, this method
                ' never sets MBoo_Berechnung_laeuft.
                Exit Sub
            End If

            ' This is 2 only when both the selected account and the EBK account exist. A failed
            ' credit check resets the count to 0 even if the debit passed.
            If (intError = 2) Then

                ' zu buchende Werte
                ' Beleg
                LStr_BelegNr = "EBK"

                LStr_KontoSoll = KStr1
                LStr_KontoHaben = KStr2
                LDbl_Betrag = Convert.ToDouble(txtBetragBestandskonten.Text)
                ' The takeover always dates the entry with today's day and month, not txtDatum. It
                ' never asks for the first of January. For example, on the 15th of March the date
                ' is "15.03".
                LStr_Datum = Format$(Now, "dd.MM")
                LStr_Text1 = "Anfangsbestand " & KStr1
                LStr_Text2 = ""
                LStr_Text3 = ""

                ' Konten-prüfung
                ' Konto Soll auf 15 Stellen verlängern und in Buchungs-Datum überführen
                LStr_KontoSoll = LeftS(LStr_KontoSoll & "                                                         ", 15)

                ' jetzt Konto-Prüfung
                intError = 0

                ' The credit check at 798 overwrote the search coordinates, so the debit account
                ' is searched again here to get its own row and class for ox1/oy1.
                If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoSoll) = False Then

                    ' Fehler: Konto nicht vorhanden
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                Else
                    ' Kontonummer Soll gefunden

                    ' Hauptkonto speichern
                    GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse

                    ' Zeiger auf Hauptkonto gesetzt
                    intError = 1

                End If

                LStr_KontoHaben = LeftS(LStr_KontoHaben & "                                                         ", 15)

                ' Prüfung Haben
                intError = 0

                If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_KontoHaben) = False Then

                    ' Fehler: Konto nicht vorhanden
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler")
                Else
                    ' Kontonummer Haben gefunden

                    ' Hauptkonto speichern
                    GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse

                    ' Zeiger auf Hauptkonto gesetzt
                    intError = 1

                End If

                ' Buchen
                If LDbl_Betrag > 0 Then

                    Dim Journalzeile As New FIMANJournal
                    Dim NV_intProzent As Integer = 0
                    Dim NV_intEBene As Integer = 11
                    Dim NV_strEKonto As String = ""
                    Dim NV_strAKonto As String = ""
                    Dim NV_CBool_Sachbuchung As Boolean = False
                    Dim NV_CStr_Kostenstelle As String = ""

                    Journalzeile = FIBU_Modul.JournalZeile(FIMANParameter.GStr_BuchungsJahr,
                                                0, 0,                      ' automatische Beleg-Nr., Journal.id
                                                LStr_BelegNr,              ' Belegziffer
                                                LStr_Datum,                ' Datum
                                                LStr_KontoSoll,
                                                LStr_KontoHaben,
                                                NV_strEKonto,              ' keine Gesamteinkaufspreise (EKTOTAL)
                                                NV_strAKonto,              ' keine Gesamtverkaufspreise (AKTOTAL)
                                                LDbl_Betrag,
                                                LStr_Text1,
                                                LStr_Text2,
                                                LStr_Text3,
                                                False,
                                                False,
                                                0,
                                                0,
                                                0,
                                                0,
                                                NV_intProzent,
                                                NV_intEBene,
                                                LStr_KontoSoll,
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                LStr_KontoHaben,
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                "",
                                                LDbl_Betrag,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                LDbl_Betrag,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                0,
                                                Journalzeile,
                                                STr_währungKurzform, ' Währung
                                                sntEBener,
                                                NV_CBool_Sachbuchung,
                                                NV_CStr_Kostenstelle)


                    Buchen(FIMANParameter.GStr_BuchungsJahr,
                           1,
                           GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code,
                           NV_intProzent,
                           NV_intEBene,
                           True,
                           False,
                           GInt_BuchenKoordinaten_oy1,
                           GInt_BuchenKoordinaten_ox1,
                           GInt_BuchenKoordinaten_oy2,
                           GInt_BuchenKoordinaten_ox2,
                           LDbl_Betrag,
                           LvLetzteBuchungen,
                           Journalzeile)

                End If

                ' Label22 is cleared, so clicking again without a new cell selection fails the
                ' account check on a blank number.
                txtBetragBestandskonten.Text = ""

                Label22.Text = ""


                ' ** Ausgabe aktualisieren **
                Refresh()


            Else
                ' Buchung fehlgeschlagen, da Konto 1 und/oder Konto 2 nicht vorhanden.

            End If ' Werte checken ...

            ' The account lists are refreshed after every confirmed takeover, even when one of the
            ' accounts failed.
            Call KontenPlan_EBK_auflisten()

        Else
            ' keine Übernahme

        End If

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)

        Call EBK_neu()

    End Sub

    ''' <summary>
    ''' Entries are only appended; the list is never cleared here.
    ''' </summary>
    Public Sub Protokoll_EBK(ByVal LStr_Text As String)

        LbEBKAktivitaeten.Items.Add(LStr_Text)
        ' Selecting the last entry keeps the newest protocol line in view.
        LbEBKAktivitaeten.SelectedIndex = LbEBKAktivitaeten.Items.Count - 1
        LbEBKAktivitaeten.Refresh()

    End Sub

    Private Sub btnFertig_Click(sender As Object, e As EventArgs) Handles btnFertig.Click

        ' The panel is hidden even if the close is refused because a calculation is still running.
        PanProtokol.Visible = False
        Call EBKForm_schliessen()

    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnKontoSollFortgeschrittene.Click


        Call KurzKontenPlan_Modal_aufrufen(True)
        ' Assigning the chosen number fires Combo1_TextChanged, which shows the account's name and
        ' balance.
        cboKontoSoll.Text = GStr_Kurzkontenplan_Konto_Suche

    End Sub

    Private Sub Command17_Click(sender As Object, e As EventArgs) Handles btnKontoHabenFortgeschrittene.Click

        Call KurzKontenPlan_Modal_aufrufen(True)
        cboKontoHaben.Text = GStr_Kurzkontenplan_Konto_Suche

    End Sub

    ''' <summary>
    ''' This runs on every change of the debit text, including each keystroke and the padded
    ''' write-back at 279.
    ''' </summary>
    Private Sub Combo1_TextChanged(sender As Object, e As EventArgs) Handles cboKontoSoll.TextChanged

        Dim strKontonummerSoll As String
        Dim strBuchungswaehrung As String

        strKontonummerSoll = cboKontoSoll.Text
        strBuchungswaehrung = cboWaehrungFortgeschrittene.Text

        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, strKontonummerSoll) Then

            LblKontoSoll.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
            ToolTip1.SetToolTip(LblKontoSoll, FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1)
            ' If the sums cannot be found, the previous balance text stays shown.
            If SaldenListe_Summen_ermitteln(FIMANParameter.GStr_BuchungsJahr, _
                                                FIMANParameter.GInt_Konto_Suche_Zeile, _
                                                FIMANParameter.GInt_Konto_Suche_Klasse) = True Then

                LblKontoSollStand.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL - _
                                                  T_SaldenListe_Saldo.SUMME_HABEN, , True, strBuchungswaehrung, 2)
            End If

        Else
            LblKontoSoll.Text = "?"
            ToolTip1.SetToolTip(LblKontoSoll, "?")
            LblKontoSollStand.Text = ""

        End If

    End Sub

End Class
