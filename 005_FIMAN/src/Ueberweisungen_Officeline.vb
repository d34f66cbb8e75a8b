' Two routines fetch account turnover from the bank over HBCI: Neue_Kontoumsaetze_holen sends an
' HKKAN request and Kontoauszug_aktualisieren sends an HKKAZ request. Both follow the same path.
' They resolve a local account ID, build a segment with the currency and an optional date range,
' and send it repeatedly while the bank returns a continuation point. They join the
' booked-turnover data of every page, parse it once into a SWIFT statement, show it in txtOut and
' TxtKontoauszug, and then save it with its closing-balance date. Both use the same form controls
' (ProgressBar1, txtOut, dtVon, dtBis, chkZeitraum), so they keep the form disabled between OKON
' and OKOFF while the dialog runs.
Imports System.ServiceModel
Imports System.Text
Imports BankingApplicationComponents
Imports DDBACSWIFT
Imports FIMAN.FIMAN_Print
Imports FIMAN.HelperModul
Imports FIMAN.Ueberweisungs_Modul
Imports HBCINet.Helper

Partial Public Class Überweisungen_Formular
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Fetches new turnover through HKKAN. The account ID resolved first is the key under which the
  ''' parsed text is saved at the end. The saving block runs only when the paging loop finished
  ''' without an exception.
  ''' </summary>
  Public Sub Neue_Kontoumsaetze_holen()

    ' OKON is paired with OKOFF at the end. Every block below has its own Catch, so control
    ' normally reaches the re-enable and OKOFF even after a failed request.
    HelperModul.OKON()

    Dim i As Integer
    Dim Konto_ID As String = ""
    Dim data As String
    Dim Kontonummer As String
    Dim AbrufFehler As Boolean = False
    Dim SatzVorhanden As Boolean
    Dim KontoSaldo_Datum As DateTime
    ' The account number is read before the form is disabled and is later passed to
    ' FormatMT940Line.
    Kontonummer = CbKontonummer.Text

    TxtKontoauszug.Text = ""
    ' The form is disabled so the combos, dates and checkbox cannot change while the bank dialog
    ' runs. They are read again after the request.
    Me.Enabled = False

    '---------------------------------------------------------------
    'BAC-Segment erzeugen und Kontoverbindung des Auftraggebers setzen
    'Hier wird auch die Challenge v.i.d zur Signatur erzeugt
    '---------------------------------------------------------------

    Try
      Try
        ' Reset so nothing from a failed lookup carries over; on an exception here the handler
        ' applies the same fallback.
        Konto_ID = ""

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++   ACHTUNG: Hier werden die Kontoinformationen gespeichert. Die Bankverbindung wird ggfs. in die Kontoinformationen umgewandelt.
        Dim SQLString As String
        Dim errormsg As String
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()

        ' In FIBU mode the account is looked up in the chart of accounts by booking year and bank
        ' connection text. Otherwise the local transfer-account table is scanned by account
        ' number.
        If GBoo_Menues_anzeigen_FIBU = True Then
          '++++++++++++++++++++++++++++++++++++++++    FIBU
          Dim Kontodaten As FIMANKontenplan
          Kontodaten = New FIMANKontenplan

          Kontodaten = FIBU_Modul.HBCIKonto_inKontenplan_suchen(GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), GSQLServer)

          ' Both checks are needed because calling Trim on a Nothing Nummer would throw.
          If Not IsNothing(Kontodaten.Nummer) Then
            If Not Kontodaten.Nummer = "" Then
              Konto_ID = Kontodaten.Nummer.Trim
            End If
          End If

        Else
          '++++++++++++++++++++++++++++++++++++++++    FIBU

          For i = 1 To GInt_ÜberweisungsKonto_Anzahl
            ' The loop does not stop at a match, so the last matching entry wins. For example, if
            ' entries 2 and 5 both carry the selected account number, Nummer of entry 5 is used.
            ' With a count of 0 the body never runs and the fallback below applies.
            If Trim(T_ÜberweisungsKonto(i).KONTONUMMER) = Trim(CbKontonummer.Text) Then
              Konto_ID = Trim(T_ÜberweisungsKonto(i).Nummer)
            End If
          Next
        End If

        ' Falls back to the raw bank connection text, so Konto_ID is empty only if that text is
        ' empty.
        If Konto_ID = "" Then
          Konto_ID = CbBankverbindung.Text
        End If

      Catch ex As Exception
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN1", ex)
        If Konto_ID = "" Then Konto_ID = CbBankverbindung.Text
      End Try

      Try
        ' SetAuftraggeberKontoverbindung fills the ordering account into the new segment before
        ' the fields below are set.
        Dim segment As BACSegment = HBCINet.BAC.CreateTransactionSegment("HKKAN")
        HBCINet.BAC.SetAuftraggeberKontoverbindung(segment)
        ProgressBar1.Value = 10
        ProgressBar1.Refresh()

        Dim Waehrung As String
        SatzVorhanden = False

        Waehrung = HBCINet.BAC.Account.Currency
        segment.Value("Kontowaehrung1", 1) = Waehrung
        ' Limits the request to the single account instead of all accounts of the customer.
        segment.Value("AlleKonten1", 1) = False

        Try
          ' Without the checkbox no date range is set, and the message below formats whatever
          ' DatumVon1 and DatumBis1 the segment already holds.
          If chkZeitraum.Checked Then
            segment.Value("DatumVon1", 1) = dtVon.Value
            segment.Value("DatumBis1", 1) = dtBis.Value

            GSI_HBCI_HKKAN_Stand_Datum_von.Text = Format(dtVon.Value, "dd.MM.yyyy")
          End If
        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN2", ex)
        End Try

        HelperModul.Info_Zeile("INFO", "Neue Umsätze laden", "", False)

        Agenten_Speak("Kontoauszug laden", "Es werden die Neuen Umsätze mit folgendem Zeitraum von:" & Format(segment.Value("DatumVon1", 1), "dd.MM.yyyy") & " bis: " & Format(segment.Value("DatumBis1", 1), "dd.MM.yyyy") & " gelesen.", True, True, AgentenSpeakIcons.Keine)


        ProgressBar1.Value = 20
        ProgressBar1.Refresh()

        Dim AufSetzpunkt As String = ""
        ' Collects the raw turnover data of all pages so it can be parsed once after the loop.
        Dim Kontoauszug As New BACDataObject
        Dim MitDaten As Boolean
        MitDaten = False
        Try
          ' SupplyTAN runs before every request, including each continuation request.
          Do
            SupplyTAN()
            Dim msg As IBACMessage = HBCINet.BAC.Dialog.ExecuteSegment(segment)

            '------------------------------------------------------------
            'Antwort-Segmente Prüfen und im GUI eintragen.
            '--------
            Dim UB As New FIMANUeberweisung
            'Den Inhalt der Antwort über die Kontodaten holen
            Dim result As HBCINet.Helper.Report = HBCINet.BAC.ReportResult(msg, segment)

            ' Only the first transaction is read. Data is taken only when it has exactly one
            ' response segment. A page with any other count adds nothing, but paging still
            ' continues.
            Dim trans As BACTransaction = msg.Transactions(0)

            If trans.ResponseSegments.Count = 1 Then

              Dim resSegment As IBACSegment = trans.ResponseSegments(0)

              Dim resAcct As BACDataObject = TryCast(resSegment("UmsaetzeGebucht1", 1), BACDataObject)

              If resAcct IsNot Nothing Then
                MitDaten = True

                ' Pages are concatenated as strings: page one "A" and page two "B" give "AB",
                ' which WriteToObject later parses as one statement.
                Kontoauszug.PutString(Kontoauszug.GetString & resAcct.GetString)
                SatzVorhanden = True
              End If

            End If

            'Sind noch mehr Umsätze zu holen? Wenn ja, Aufsetzpunkt und nochmals
            'HKKAZ senden. Andernfalls jedesmal aus erfolgreicher Rückantwort gefundene
            'HIKAZS-Segmente übertragen.

            AufSetzpunkt = result.Aufsetzpunkt
            ' An empty continuation point ends the loop. Otherwise the same segment is sent again
            ' carrying that point. An exception here sets AbrufFehler, and data already collected
            ' is still parsed and shown below.
            If Len(AufSetzpunkt) = 0 Then Exit Do

            segment("Aufsetzpunkt1", 1) = AufSetzpunkt

          Loop
        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN3", ex)
          AbrufFehler = True
        End Try

        HelperModul.Info_Zeile("INFO", "Der Kontoauszug ist ermittelt. Jetzt werden die Daten aufbereitet.", "", False)


        Try
          ' When no page carried data, txtOut keeps its earlier text and KontoSaldo_Datum keeps
          ' its default value, and both still reach the save below.
          If MitDaten Then
            Dim Kto As New BACSwiftStatement
            'Das Segment wird dazu aufgesplittet weil es in der Regel aus
            'vielen tagesumsaetzen besteht.
            Kontoauszug.WriteToObject(Kto)


            ' The new text replaces what txtOut held, and that is what gets saved.
            txtOut.Text = BuildOutText(Kto)

            For Each line As BACSwiftStatementLine In Kto.StatementLines
              Dim formattedLine As String = FormatMT940Line(line, Kontonummer)
            Next

            ' The visible statement box mirrors txtOut, so both show the same parsed text.
            TxtKontoauszug.Text = txtOut.Text
            ' The closing balance date is passed to HBCIKontoinformationen_speichern together with
            ' the text.
            KontoSaldo_Datum = Kto.ClosingBalanceDate
          End If

          txtOut.Visible = True


          ProgressBar1.Value = 70
          ProgressBar1.Refresh()

        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN4", ex)
        End Try

      Catch ex As Exception
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN5", ex)
      End Try

      '---------------------------------------------------------------
      'Jetzt wieder zurück zur HBCINet.dll
      '---------------------------------------------------------------
      Try

        ' Only a failure in the paging loop sets AbrufFehler. Failures while parsing or resolving
        ' the account do not stop the save.
        If AbrufFehler Then Exit Try

        UpdateGUI()
        ' The text to save is read after UpdateGUI, so it is whatever txtOut holds at that moment.
        data = txtOut.Text
        ProgressBar1.Value = 80
        ProgressBar1.Refresh()

        Call HBCIKontoinformationen_speichern(1, Konto_ID, data, KontoSaldo_Datum)

        ' Records the requested range. The last-status label takes the end date of the range.
        GSI_HBCI_HKKAN_Stand_Datum_von.Text = Format(dtVon.Value, "dd.MM.yyyy")
        GSI_HBCI_HKKAN_Stand_Datum_bis.Text = Format(dtBis.Value, "dd.MM.yyyy")
        GSI_HBCI_HKKAN_letzter_Stand_Datum.Text = Format(dtBis.Value, "dd.MM.yyyy")

        ' Stores the current time under the key HBCI_Aktualisierung.
        Call Aufgaben_in_Reg_schreiben("HBCI_Aktualisierung", Now)

        ProgressBar1.Value = 85
        ProgressBar1.Refresh()

        ' The base file is written only when at least one page returned booked turnover.
        If SatzVorhanden Then Überweisungen_HBCI_Kontoauszug_Grunddatei_speichern(1, Konto_ID)

        ProgressBar1.Value = 100
        ProgressBar1.Refresh()

        ' The bar is hidden only on this success path. After an error or an aborted fetch it stays
        ' visible.
        ProgressBar1.Visible = False
      Catch ex As Exception
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN6", ex)
      End Try

    Catch ex As Exception
      Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAN", "(Neue Kontoumsätze)", "HKKAN7", ex)
    End Try

    ' Re-enabled outside every Try so the form is usable again after any caught failure.
    Me.Enabled = True

    HelperModul.OKOFF()

  End Sub
  ''' <summary>
  ''' Click handler for cmdHKKAZ that requests the account statement through HKKAZ. It resolves the
  ''' account, pages, parses, saves and updates the HKKAZ date labels in the same order as
  ''' Neue_Kontoumsaetze_holen.
  ''' </summary>
  Private Sub Kontoauszug_aktualisieren() Handles cmdHKKAZ.Click

    HelperModul.OKON()

    Dim i As Integer
    Dim Konto_ID As String = ""
    Dim Kontonummer As String
    Dim data As String
    Dim AbrufFehler As Boolean = False
    Dim SatzVorhanden As Boolean
    Dim KontoSaldo_Datum As DateTime
    Kontonummer = CbKontonummer.Text

    TxtKontoauszug.Text = ""
    Me.Enabled = False

    ''---------------------------------------------------------------
    ''BAC-Segment erzeugen und Kontoverbindung des Auftraggebers setzen
    ''Hier wird auch die Challenge v.i.d zur Signatur erzeugt
    ''---------------------------------------------------------------

    Try
      Try
        ' Cleared before the lookup so the fallback in the handler sees an empty value if the
        ' lookup throws.
        Konto_ID = ""
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++   ACHTUNG: Hier werden die Kontoinformationen gespeichert. Die Bankverbindung wird ggfs. in die Kontoinformationen umgewandelt.
        Dim SQLString As String
        Dim errormsg As String

        If GBoo_Menues_anzeigen_FIBU = True Then
          '++++++++++++++++++++++++++++++++++++++++    FIBU
          Dim Kontodaten As FIMANKontenplan
          Kontodaten = New FIMANKontenplan

          Kontodaten = FIBU_Modul.HBCIKonto_inKontenplan_suchen(GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), GSQLServer)

          If Not IsNothing(Kontodaten.Nummer) Then
            If Not Kontodaten.Nummer = "" Then
              Konto_ID = Kontodaten.Nummer.Trim
            End If
          End If

        Else
          '++++++++++++++++++++++++++++++++++++++++    FIBU

          For i = 1 To GInt_ÜberweisungsKonto_Anzahl
            ' The last matching entry wins because the loop never exits early.
            If Trim(T_ÜberweisungsKonto(i).KONTONUMMER) = Trim(CbKontonummer.Text) Then
              Konto_ID = Trim(T_ÜberweisungsKonto(i).Nummer)
            End If
          Next
        End If

        If Konto_ID = "" Then
          Konto_ID = CbBankverbindung.Text
        End If


      Catch ex As Exception
        ' Each block passes its own tag (Kontoauszug1 to Kontoauszug7) so a reported error shows
        ' which step failed.
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug7", ex)
        ' Applies the bank-connection fallback even when the lookup threw.
        If Konto_ID = "" Then Konto_ID = CbBankverbindung.Text
      End Try

      Try
        Dim segment As BACSegment = HBCINet.BAC.CreateTransactionSegment("HKKAZ")

        HBCINet.BAC.SetAuftraggeberKontoverbindung(segment)
        ProgressBar1.Value = 10
        ProgressBar1.Refresh()

        Dim Waehrung As String
        SatzVorhanden = False

        Waehrung = HBCINet.BAC.Account.Currency
        segment.Value("Kontowaehrung1", 1) = Waehrung
        segment.Value("AlleKonten1", 1) = False

        Try
          If chkZeitraum.Checked Then
            segment.Value("DatumVon1", 1) = dtVon.Value
            segment.Value("DatumBis1", 1) = dtBis.Value

            GSI_HBCI_HKKAZ_Stand_Datum_bis.Text = Format(dtVon.Value, "dd.MM.yyyy")
          End If
        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug6", ex)
        End Try

        HelperModul.Info_Zeile("INFO", "Kontoauszug laden", "", False)

        Agenten_Speak("Kontoauszug laden", "Es wird der Kontoauszug mit folgendem Zeitraum von:" & Format(segment.Value("DatumVon1", 1), "dd.MM.yyyy") & " bis: " & Format(segment.Value("DatumBis1", 1), "dd.MM.yyyy") & " gelesen.", True, True, AgentenSpeakIcons.Keine)


        ProgressBar1.Value = 20
        ProgressBar1.Refresh()

        Dim AufSetzpunkt As String = ""
        Dim Kontoauszug As New BACDataObject
        Dim MitDaten As Boolean
        MitDaten = False
        Try
          ' Each pass supplies a TAN, sends the segment, and appends any booked turnover. The pass
          ' repeats while the bank returns a continuation point.
          Do
            SupplyTAN()
            Dim msg As IBACMessage = HBCINet.BAC.Dialog.ExecuteSegment(segment)

            '------------------------------------------------------------
            'Antwort-Segmente Prüfen und im GUI eintragen.
            '--------
            Dim UB As New FIMANUeberweisung
            'Den Inhalt der Antwort über die Kontodaten holen
            Dim result As HBCINet.Helper.Report = HBCINet.BAC.ReportResult(msg, segment)

            Dim trans As BACTransaction = msg.Transactions(0)

            ' Responses with other than one response segment contribute no data.
            If trans.ResponseSegments.Count = 1 Then

              Dim resSegment As IBACSegment = trans.ResponseSegments(0)

              Dim resAcct As BACDataObject = TryCast(resSegment("UmsaetzeGebucht1", 1), BACDataObject)

              If resAcct IsNot Nothing Then
                MitDaten = True

                Kontoauszug.PutString(Kontoauszug.GetString & resAcct.GetString)
                SatzVorhanden = True
              End If

            End If

            'Sind noch mehr Umsätze zu holen? Wenn ja, Aufsetzpunkt und nochmals
            'HKKAZ senden. Andernfalls jedesmal aus erfolgreicher Rückantwort gefundene
            'HIKAZS-Segmente übertragen.

            AufSetzpunkt = result.Aufsetzpunkt
            ' An empty continuation point ends paging, and a non-empty one is written into the
            ' segment for the next request.
            If Len(AufSetzpunkt) = 0 Then Exit Do

            segment("Aufsetzpunkt1", 1) = AufSetzpunkt

          Loop
        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug5", ex)
          ' Marks the fetch as failed so the saving block below is skipped. Partial data is still
          ' parsed and displayed.
          AbrufFehler = True
        End Try

        HelperModul.Info_Zeile("INFO", "Der Kontoauszug ist ermittelt. Jetzt werden die Daten aufbereitet.", "", False)

        Try
          ' Parsing runs once over the joined pages. With no data, txtOut keeps its previous
          ' content.
          If MitDaten Then
            Dim Kto As New BACSwiftStatement
            'Das Segment wird dazu aufgesplittet weil es in der Regel aus
            'vielen tagesumsaetzen besteht.
            Kontoauszug.WriteToObject(Kto)


            txtOut.Text = BuildOutText(Kto)

            For Each line As BACSwiftStatementLine In Kto.StatementLines
              Dim formattedLine As String = FormatMT940Line(line, Kontonummer)
            Next

            TxtKontoauszug.Text = txtOut.Text
            KontoSaldo_Datum = Kto.ClosingBalanceDate
          End If

          txtOut.Visible = True


          ProgressBar1.Value = 70
          ProgressBar1.Refresh()

        Catch ex As Exception
          Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug4", ex)
        End Try

      Catch ex As Exception
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug3", ex)
      End Try

      '---------------------------------------------------------------
      'Jetzt wieder zurück zur HBCINet.dll
      '---------------------------------------------------------------
      Try

        ' Exit Try skips saving, label updates and the progress steps when paging failed.
        If AbrufFehler Then Exit Try

        UpdateGUI()
        data = txtOut.Text
        ProgressBar1.Value = 80
        ProgressBar1.Refresh()

        ' Saves the statement text under the resolved account ID with the closing balance date
        ' from the parsed statement.
        Call HBCIKontoinformationen_speichern(1, Konto_ID, data, KontoSaldo_Datum)

        GSI_HBCI_HKKAZ_Stand_Datum_von.Text = Format(dtVon.Value, "dd.MM.yyyy")
        GSI_HBCI_HKKAZ_Stand_Datum_bis.Text = Format(dtBis.Value, "dd.MM.yyyy")
        GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text = Format(dtBis.Value, "dd.MM.yyyy")

        Call Aufgaben_in_Reg_schreiben("HBCI_Aktualisierung", Now)

        ProgressBar1.Value = 85
        ProgressBar1.Refresh()

        ' The base file is written only if some page contained booked turnover.
        If SatzVorhanden Then Überweisungen_HBCI_Kontoauszug_Grunddatei_speichern(1, Konto_ID)

        ProgressBar1.Value = 100
        ProgressBar1.Refresh()

        ProgressBar1.Visible = False
      Catch ex As Exception
        Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug1", ex)
      End Try

    Catch ex As Exception
      Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKKAZ", "(Kontoauszug)", "Kontoauszug2", ex)
    End Try

    ' Runs after every caught failure, so the form is enabled again before OKOFF.
    Me.Enabled = True

    HelperModul.OKOFF()

  End Sub
End Class
