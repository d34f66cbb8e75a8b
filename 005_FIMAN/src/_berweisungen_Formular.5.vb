Imports System.Text
Imports BankingApplicationComponents
Imports DDBACSWIFT
Imports System.Speech
Imports System.Web
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches new booked turnovers (HKCAN), shows them as a statement, records the update time and
    ''' saves the turnovers for the matching ledger account. Each stage has its own Try, so a
    ''' failure in one stage is reported and the form is still re-enabled at the end.
    ''' </summary>
    Private Sub Kontoauszug_Neue_Umsaetze_aktualisieren()
        OKON()
        Dim LInt_Kontosuchindex As Integer
        Dim LStr_Kontonummer As String = ""
        Dim LStr_Kontonummer_MT_940 As String = CbKontonummer.Text
        TxtKontoauszugNeueUmsaetze.Text = ""
        TxtKontoauszug.Text = ""
        Me.Enabled = False
        Dim LBoo_neue_Posten_vorhanden As Boolean
        Dim LDat_letzter_Anzeige_Wertstellungsdatum As Date
        Dim LIHKSAL As FIMANKontenplan
        Dim LSta_Transaction_Segment As BACSegment
        Dim LStr_Aufsetzpunkt As String
        Dim LSta_Report As HBCINet.Helper.Report
        Dim LSta_UmsaetzeGebucht As BACDataObject
        Dim LSta_Response As IBACMessage
        Dim LBoo_Umsaetze_vorhanden As Boolean
        Dim LSta_HKSAL As FIMAN.FIMANUeberweisung
        Dim LSta_BAC_Transaction As BACTransaction
        Dim LSta_Response_Segment As IBACSegment
        Dim LSta_UmsaetzeGebucht_Teil As BACDataObject
        Dim LNat_SwiftStatement As BACSwiftStatement
        Dim LStr_MT_940Text As String

        Try
            Try
                LStr_Kontonummer = ""
                ProgressBar1.Visible = True
                ProgressBar1.Value = 0
                ProgressBar1.Refresh()
                ' With FIBU menus on, the ledger account is looked up in the chart of accounts for
                ' the booking year. Otherwise it is looked up in the transfer-account table.
                If FIMANParameter.GBoo_Menues_anzeigen_FIBU = True Then
                    LIHKSAL = New FIMANKontenplan
                    LIHKSAL = FIBU_Modul.HBCIKonto_inKontenplan_suchen(FIMANParameter.GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), FIMANDatenbank.GSQLServer)
                    If IsNothing(LIHKSAL.Nummer) = False Then
                        If LIHKSAL.Nummer <> "" Then
                            LStr_Kontonummer = LIHKSAL.Nummer.Trim
                        End If
                    End If
                Else
                    ' The table is 1-based. No Exit For is used, so the last matching entry wins.
                    For LInt_Kontosuchindex = 1 To GInt_ÜberweisungsKonto_Anzahl
                        If Trim(T_ÜberweisungsKonto(LInt_Kontosuchindex).KONTONUMMER) = Trim(CbKontonummer.Text) Then
                            LStr_Kontonummer = Trim(T_ÜberweisungsKonto(LInt_Kontosuchindex).Nummer)
                        End If
                    Next
                End If
                ' If no account was found, the bank connection text itself is used as the account
                ' number.
                If LStr_Kontonummer = "" Then
                    LStr_Kontonummer = CbBankverbindung.Text
                End If
            Catch lex As Exception
                If LStr_Kontonummer = "" Then
                    LStr_Kontonummer = CbBankverbindung.Text
                End If
                Fehler.Anzeige("ERROR", "Kontoauszug_Neue_Umsaetze_aktualisieren6", lex, lex.Message, True, True, False)
            End Try
            Try
                LSta_Transaction_Segment = HBCINet.BAC.CreateTransactionSegment("HKCAN")
                HBCINet.BAC.SetAuftraggeberKontoverbindung(LSta_Transaction_Segment)
                ProgressBar1.Value = 10
                ProgressBar1.Refresh()
                LBoo_neue_Posten_vorhanden = False
                LSta_Transaction_Segment("Kontowaehrung1", 1) = HBCINet.BAC.Account.Currency
                ' HKCAN always asks for the selected account only. HKSAL follows the checkbox
                ' instead.
                LSta_Transaction_Segment("AlleKonten1", 1) = False
                Try

                    ' Without a period, DatumVon1 and DatumBis1 are not set on the segment.
                    If chkZeitraum.Checked = True Then
                        LSta_Transaction_Segment("DatumVon1", 1) = dtVon.Value
                        LSta_Transaction_Segment("DatumBis1", 1) = dtBis.Value
                        GSI_HBCI_HKCAN_Stand_Datum_bis.Text = Format(dtVon.Value, "dd.MM.yyyy")
                    End If
                Catch lex As Exception
                    Fehler.Anzeige("ERROR", "Kontoauszug_Neue_Umsaetze_aktualisieren5", lex, lex.Message, True, True, False)
                End Try
                Info_Zeile("INFO", "Kontoauszug laden", "", False)
                Agenten_Speak("Kontoauszug laden", "Es wird der Kontoauszug mit folgendem Zeitraum von:" & Format(LSta_Transaction_Segment("DatumVon1", 1), "dd.MM.yyyy") & " bis: " & Format(LSta_Transaction_Segment("DatumBis1", 1), "dd.MM.yyyy") & " gelesen.", True)
                ProgressBar1.Value = 20
                ProgressBar1.Refresh()

                LStr_Aufsetzpunkt = ""
                LSta_UmsaetzeGebucht = New BACDataObject
                LBoo_Umsaetze_vorhanden = False

                Try
                    Do
                        ' A TAN is supplied before every request, including each repeat of the
                        ' loop.
                        SupplyTAN()

                        LSta_Response = HBCINet.BAC.Dialog.ExecuteSegment(LSta_Transaction_Segment)
                        LSta_HKSAL = New FIMANUeberweisung
                        LSta_Report = HBCINet.BAC.ReportResult(LSta_Response, LSta_Transaction_Segment)
                        ' Only the first transaction of the response is evaluated.
                        LSta_BAC_Transaction = LSta_Response.Transactions(0)

                        ' Turnovers are only read when the first transaction has exactly one
                        ' response segment. Any other count adds nothing from this round.
                        If LSta_BAC_Transaction.ResponseSegments.Count = 1 Then
                            LSta_Response_Segment = LSta_BAC_Transaction.ResponseSegments(0)
                            LSta_UmsaetzeGebucht_Teil = TryCast(LSta_Response_Segment("UmsaetzeGebucht1", 1), BACDataObject)
                            If LSta_UmsaetzeGebucht_Teil IsNot Nothing Then
                                LBoo_Umsaetze_vorhanden = True
                                ' Parts from several responses are joined as text so that they
                                ' form one MT940 statement before parsing.
                                LSta_UmsaetzeGebucht.PutString(LSta_UmsaetzeGebucht.GetString() & LSta_UmsaetzeGebucht_Teil.GetString())

                                LBoo_neue_Posten_vorhanden = True
                            End If
                        End If

                        ' The loop ends as soon as LStr_Aufsetzpunkt is empty. A non-empty value
                        ' is sent back as Aufsetzpunkt1 with the next request.
                        LStr_Aufsetzpunkt = LSta_Report.Aufsetzpunkt
                        If Len(LStr_Aufsetzpunkt) = 0 Then
                            Exit Do
                        End If
                        LSta_Transaction_Segment("Aufsetzpunkt1", 1) = LStr_Aufsetzpunkt
                    Loop

                    Info_Zeile("INFO", "Der Kontoauszug ist ermittelt. Jetzt werden die Daten aufbereitet.", "", False)

                    Try
                        If LBoo_Umsaetze_vorhanden = True Then
                            LNat_SwiftStatement = New BACSwiftStatement
                            LSta_UmsaetzeGebucht.WriteToObject(LNat_SwiftStatement)
                            TxtKontoauszugNeueUmsaetze.Text = BuildOutText(LNat_SwiftStatement)
                            For Each MT_940_Line As BACSwiftStatementLine In LNat_SwiftStatement.StatementLines

                                LStr_MT_940Text = FormatMT940Line(MT_940_Line, LStr_Kontonummer_MT_940)
                            Next

                            LDat_letzter_Anzeige_Wertstellungsdatum = LNat_SwiftStatement.ClosingBalanceDate
                        End If


                        TxtKontoauszugNeueUmsaetze.Visible = True
                        TxtKontoauszugNeueUmsaetze.BringToFront()
                        ProgressBar1.Value = 70
                        ProgressBar1.Refresh()
                    Catch ex As Exception
                        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKCAN", "(Neue Umsätze Kontoauszug)", "Kontoauszug_Neue_Umsaetze_aktualisieren3", ex)
                    End Try
                    Try
                        UpdateGUI()

                        ProgressBar1.Value = 80
                        ProgressBar1.Refresh()
                        ' The displayed and stored dates are updated even when no new turnovers
                        ' arrived.
                        GSI_HBCI_HKCAN_Stand_Datum_von.Text = Format(dtVon.Value, "dd.MM.yyyy")
                        GSI_HBCI_HKCAN_Stand_Datum_bis.Text = Format(dtBis.Value, "dd.MM.yyyy")
                        GSI_HBCI_HKCAN_letzter_Stand_Datum.Text = Format(dtBis.Value, "dd.MM.yyyy")
                        ' The run time is written to the registry on every completed run.
                        Aufgaben_in_Reg_schreiben("HBCI_Aktualisierung", Now)
                        ProgressBar1.Value = 85
                        ProgressBar1.Refresh()
                        ' Turnovers are saved only if at least one response carried booked
                        ' turnovers.
                        If LBoo_neue_Posten_vorhanden = True Then
                            Überweisungen_HBCI_Kontoauszug_Grunddatei_speichern(1, LStr_Kontonummer)
                        End If

                        ProgressBar1.Value = 100
                        ProgressBar1.Refresh()
                        ProgressBar1.Visible = False
                    Catch ex As Exception
                        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKCAN", "(Neue Umsätze Kontoauszug)", "Kontoauszug_Neue_Umsaetze_aktualisieren5", ex)
                    End Try
                Catch ex As Exception
                    Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKCAN", "(Neue Umsätze Kontoauszug)", "Kontoauszug_Neue_Umsaetze_aktualisieren4", ex)
                End Try
            Catch ex As Exception
                Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKCAN", "(Neue Umsätze Kontoauszug)", "Kontoauszug_Neue_Umsaetze_aktualisieren2", ex)
            End Try
        Catch ex As Exception
            Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKCAN", "(Neue Umsätze Kontoauszug)", "Kontoauszug_Neue_Umsaetze_aktualisieren1", ex)
        End Try
        Me.Enabled = True
        OKOFF()
    End Sub
    ''' <summary>
    ''' The bank's "not supported" answer is recognised only by this exact message text. Any other
    ''' text goes to the general error display. Both branches reset the GUI and call OKOFF.
    ''' </summary>
    Public Sub Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen(LStr_Geschäftsvorfall As String,
                                                              LStr_Infotext As String,
                                                              LStr_Methode As String,
                                                              ex As Exception)
        Dim LStr_Info As String

        If ex.Message = "Dieser Geschäftsvorfall wird vom HBCI Banksystem nicht unterstützt." Then
            LStr_Info = "Meldung von HBCI der Bank für " & LStr_Geschäftsvorfall & " " & LStr_Infotext & ": Dieser Geschäftsvorfall wird vom HBCI Banksystem nicht unterstützt."
            Info_Zeile("WARNUNG", LStr_Info, "", False)
            Protokoll_ergaenzen(LStr_Info)
            UpdateGUI()
            OKOFF()
        Else
            Fehler.Anzeige("ERROR", LStr_Methode, ex, ex.Message, True, True, False)
            UpdateGUI()
            OKOFF()
        End If
    End Sub
    ''' <summary>
    ''' Sets the period to start the day after the last stored update. The period always ends now.
    ''' </summary>
    Public Sub DatumVonBis_Setzen()
        'letzt aktualisierten Auszug - gespeichertes Datum des letzten Aktualisierungsstand
        If GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text <> "" Then
            ' Adding 1 to the OLE date adds one day, so a stored day D gives D+1 as the start.
            dtVon.Value = Date.FromOADate(DateValue(GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text).ToOADate + 1)
            dtBis.Value = Now
            ' If the start is not before now, for example when the last update was today, the
            ' period becomes the last three days.
            If dtVon.Value >= dtBis.Value Then
                dtVon.Value = dtBis.Value.AddDays(-3)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fetches balances (HKSAL), lists one block per returned account, and saves the text together
    ''' with the latest balance date.
    ''' </summary>
    Private Sub Kontostand_aktualisieren() Handles cmdHKSAL.Click
        Dim LInt_Kontosuchdex As Integer
        Dim LStr_Konto_gefunden As String
        Dim LStr_Kontoauszug_Ausgabe As String
        Dim LSta_Transaction_Segment As BACSegment
        Dim LDat_letzterKontostand As Date
        Dim LSta_Response As IBACMessage
        Dim LSta_HKSAL As FIMANUeberweisung
        Dim LSta_Report As HBCINet.Helper.Report
        Dim LStr_Kontoauszug As System.Text.StringBuilder
        Try
            OKON()
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Refresh()
            TxtKontoauszug.Text = ""
            ProgressBar1.Value = 10
            ProgressBar1.Refresh()
            LSta_Transaction_Segment = HBCINet.BAC.CreateTransactionSegment("HKSAL")
            HBCINet.BAC.SetAuftraggeberKontoverbindung(LSta_Transaction_Segment)
            LSta_Transaction_Segment("Kontowaehrung1", 1) = HBCINet.BAC.Account.Currency

            LSta_Transaction_Segment("AlleKonten1", 1) = chkAlleKonten.Checked
            ProgressBar1.Value = 20
            ProgressBar1.Refresh()
            LSta_Response = HBCINet.BAC.Dialog.ExecuteSegment(LSta_Transaction_Segment)
            LSta_HKSAL = New FIMANUeberweisung
            LSta_Report = HBCINet.BAC.ReportResult(LSta_Response, LSta_Transaction_Segment)
            ' The bank's return text is logged before the response is evaluated.
            Protokoll_ergaenzen(LSta_Report.RueckgabeText)
            ProgressBar1.Value = 30
            ProgressBar1.Refresh()
            LStr_Kontoauszug = New System.Text.StringBuilder
            LStr_Kontoauszug.AppendFormat("Konto       Informationen                   Saldo" & vbCrLf & vbCrLf)
            For Each oHISAL As BACSegment In LSta_Response.Transactions(0).ResponseSegments
                LStr_Kontoauszug.AppendFormat("{0}" & vbCrLf, AccountInfo(oHISAL))
                ' A Date that has never been set equals Nothing, so the first segment sets the
                ' date. Later segments only replace it with a later date.
                If LDat_letzterKontostand = Nothing Then
                    LDat_letzterKontostand = Format(oHISAL("SaldoGebucht1", "Datum1"), "dd.MM.yyyy")
                Else
                    If LDat_letzterKontostand < Format(oHISAL("SaldoGebucht1", "Datum1"), "dd.MM.yyyy") Then
                        LDat_letzterKontostand = Format(oHISAL("SaldoGebucht1", "Datum1"), "dd.MM.yyyy")
                    End If
                End If
            Next
            LStr_Kontoauszug_Ausgabe = LStr_Kontoauszug.ToString
            TxtKontoauszug.Text = LStr_Kontoauszug_Ausgabe
            UpdateGUI()

            ProgressBar1.Value = 40
            ProgressBar1.Refresh()

            'Festlegen und Abspeichern eines Kontostands:
            LStr_Konto_gefunden = ""
            Try
                ' This uses the same lookup as the turnover fetch, except that the table is
                ' matched on KENNUNG2_TEXT against the bank connection, not on the account number.
                If FIMANParameter.GBoo_Menues_anzeigen_FIBU = True Then
                    Dim LIHKSAL As FIMANKontenplan = New FIMANKontenplan
                    LIHKSAL = FIBU_Modul.HBCIKonto_inKontenplan_suchen(FIMANParameter.GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), FIMANDatenbank.GSQLServer)
                    If IsNothing(LIHKSAL.Nummer) = False Then
                        If LIHKSAL.Nummer <> "" Then
                            LStr_Konto_gefunden = LIHKSAL.Nummer
                        End If
                    End If

                Else
                    For LInt_Kontosuchdex = 1 To GInt_ÜberweisungsKonto_Anzahl
                        If Trim(T_ÜberweisungsKonto(LInt_Kontosuchdex).KENNUNG2_TEXT) = Trim(CbBankverbindung.Text) Then
                            LStr_Konto_gefunden = Trim(T_ÜberweisungsKonto(LInt_Kontosuchdex).Nummer)
                        End If

                    Next
                End If
                ' The fallback is the bank connection text, as in the turnover fetch.
                If LStr_Konto_gefunden = "" Then
                    LStr_Konto_gefunden = CbBankverbindung.Text
                End If
            Catch ex As Exception
                ' A failure here is reported and the bank connection text is used as the
                ' fallback when no account was found.
                If LStr_Konto_gefunden = "" Then
                    LStr_Konto_gefunden = CbBankverbindung.Text
                End If
                Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKSAL", "(Kontostand)", "Kontostand_aktualisieren1", ex)
            End Try

            ProgressBar1.Value = 80
            ProgressBar1.Refresh()
            ' This runs even when the account lookup above failed.
            HBCIKontoinformationen_speichern(2, LStr_Konto_gefunden, LStr_Kontoauszug_Ausgabe, LDat_letzterKontostand)

            ProgressBar1.Value = 100
            ProgressBar1.Refresh()
            ProgressBar1.Visible = False
            OKOFF()
        Catch ex As Exception
            Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKSAL", "(Kontostand)", "Kontostand_aktualisieren2", ex)
        End Try
    End Sub

    'Ermittelt Kontoinfo von Haupt- und Unterkonten aus
    'Parameter oHISAL = HKSAL Response, Hauptkonto
    Private Function AccountInfo(oHISAL As BACSegment) As String
        ' Stays empty if an exception occurs before the first assignment. The function always
        ' returns without throwing.
        Dim Account As String = ""
        Dim LStr_Kontonummer As String
        Dim LSta_Account_Segment As BACSegment
        Dim LStr_Kontonummer_Unterkonto As String
        Dim LStr_Kontonummer_Hauptkonto As String
        Dim LStr_Unterkontomerkmal_Unterkonto As String
        Dim LStr_Unterkontomerkmal_Hauptkonto As String
        Dim LStr_Länderkennzeichen_Unterkonto As String
        Dim LStr_Länderkennzeichen_Hauptkonto As String
        Dim LStr_BLZ_Unterkonto As String
        Dim LStr_BLZ_Hauptkonto As String
        Dim LStr_Währung_Unterkonto As String
        Dim LStr_Währung_Hauptkonto As String
        Dim LStr_SoLLHabenKennzeichen As String
        Dim LStr_Währung_Verfügbar As String
        Try
            LSta_Account_Segment = Nothing
            'Prüfung, ob es zu dem Hauptkonto ein passendes Konto gibt
            For Each LSta_Account_Anvertraut As BACAccount In HBCINet.BAC.Contact.Accounts
                ' A contact account counts as matching only if account number, sub-account
                ' feature, country code, bank code and currency all equal those of the HKSAL
                ' segment.
                Dim LSta_Konto_Segment As BACSegment = LSta_Account_Anvertraut.Segment

                'Ermittlung der Daten:
                LStr_Kontonummer_Unterkonto = TryCast(LSta_Konto_Segment("Kontoverbindung1",
                                                                         "Kontonummer1"), String)
                LStr_Kontonummer_Hauptkonto = TryCast(oHISAL("AuftraggeberKontoverbindung1",
                                                             "Kontonummer1"), String)
                LStr_Unterkontomerkmal_Unterkonto = TryCast(LSta_Konto_Segment("Kontoverbindung1",
                                                                               "Unterkontomerkmal1"), String)
                LStr_Unterkontomerkmal_Hauptkonto = TryCast(oHISAL("AuftraggeberKontoverbindung1",
                                                                   "Unterkontomerkmal1"), String)
                LStr_Länderkennzeichen_Unterkonto = TryCast(LSta_Konto_Segment("Kontoverbindung1",
                                                                               "Laenderkennzeichen1"), String)
                LStr_Länderkennzeichen_Hauptkonto = TryCast(oHISAL("AuftraggeberKontoverbindung1",
                                                                   "Laenderkennzeichen1"), String)
                LStr_BLZ_Unterkonto = TryCast(LSta_Konto_Segment("Kontoverbindung1",
                                                                  "Kreditinstitutcode1"), String)
                LStr_BLZ_Hauptkonto = TryCast(oHISAL("AuftraggeberKontoverbindung1",
                                                     "Kreditinstitutcode1"), String)
                LStr_Währung_Unterkonto = TryCast(LSta_Konto_Segment("Kontowaehrung1", 1), String)
                LStr_Währung_Hauptkonto = TryCast(oHISAL("Kontowaehrung1", 1), String)

                'Das passende Konto-Segment merken
                If LStr_Kontonummer_Unterkonto = LStr_Kontonummer_Hauptkonto AndAlso
                LStr_Unterkontomerkmal_Unterkonto = LStr_Unterkontomerkmal_Hauptkonto AndAlso
                LStr_Länderkennzeichen_Unterkonto = LStr_Länderkennzeichen_Hauptkonto AndAlso
                LStr_BLZ_Unterkonto = LStr_BLZ_Hauptkonto AndAlso
                LStr_Währung_Unterkonto = LStr_Währung_Hauptkonto Then
                    LSta_Account_Segment = LSta_Konto_Segment
                    ' The first matching account wins.
                    Exit For
                End If
            Next

            'Ausgabe des Kontos aus Hauptkonto
            LStr_Kontonummer = TryCast(oHISAL("AuftraggeberKontoverbindung1", "Kontonummer1"), String)
            Account = LStr_Kontonummer & "  " &
            oHISAL("Kontoproduktbezeichnung1", 1).ToString() & vbCrLf

            'Ausgabe des Unterkontos
            If Not IsNothing(LSta_Account_Segment) Then
                Account = Account & "            " & LSta_Account_Segment("NameEins1", 1).ToString() & vbCrLf
                Dim s As String = TryCast(LSta_Account_Segment("NameZwei1", 1), String)
                If s IsNot Nothing Then
                    Account = Account & "            " & s & vbCrLf
                End If
            End If

            'Ausgabe des Kontostands zum Hauptkonto.
            Account = Account & "            Kontostand (" & HBCINet.BAC.FormatDate(oHISAL("SaldoGebucht1", "Datum1")) & "):        " &
            oHISAL("SaldoGebucht1", "Waehrung1").ToString() & " " &
            HBCINet.BAC.FormatAmount(oHISAL("SaldoGebucht1", "Wert1"))
            LStr_SoLLHabenKennzeichen = TryCast(oHISAL("SaldoGebucht1", "SollHabenKennzeichen1"), String)
            ' Only "C" (credit) gives "+". Anything else, including a missing indicator, gives
            ' "-".
            If LStr_SoLLHabenKennzeichen = "C" Then
                Account = Account & "+" & vbCrLf
            Else
                Account = Account & "-" & vbCrLf
            End If

            'Falls Verfügbar Ausgabe
            LStr_Währung_Verfügbar = TryCast(oHISAL("BetragVerfuegbar1", "Waehrung1"), String)
            ' The available amount is shown only if the response carries its currency.
            If LStr_Währung_Verfügbar IsNot Nothing Then
                Account = Account & vbCrLf & "            Verfügbar:                      " &
                LStr_Währung_Verfügbar & " " &
                oHISAL("BetragVerfuegbar1", "Wert1").ToString() & vbCrLf
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "UeberweisungenFormular_3", ex, ex.Message, True, True, False)
        End Try
        Return Account
    End Function

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles BtnDepotauszugAusfuehren.Click
        Depotauszug_anzeigen()
    End Sub

End Class
