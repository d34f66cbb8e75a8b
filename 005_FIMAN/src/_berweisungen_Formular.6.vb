Imports System.Net.Mail
Imports HBCINet.Net2003
Imports BankingApplicationComponents
Imports DDBACSWIFT


Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

#Region "HBCI-Überweisungen"

    ''' <summary>
    ''' Neue Überweisung - einzeln ausführen HBCI -
    ''' </summary>
    ''' <remarks></remarks>
    Private Function HBCI_Ueberweisung(ByVal Ueberweisung As FIMANUeberweisung) As FIMANUeberweisung

        Try
            Dim i As Integer
            Dim LINT_Zeilen As Integer

            'Setup the message
            Dim GUEB As BankingApplicationComponents.BACSegment = New BankingApplicationComponents.BACSegmentClass
            GUEB = HBCINet.BAC.CreateTransactionSegment("HKUEB")

            'Set the account of the customer
            HBCINet.BAC.SetAuftraggeberKontoverbindung(GUEB)
            ' The account number is cut to 10 characters and the bank code to 8 after trimming.
            ' Longer input is cut, not rejected.
            GUEB.Value("EmpfaengerKontoverbindung1", "Kontonummer1") = LeftS(Trim(Ueberweisung.EMPFAENGER_KONTO), 10)
            GUEB.Value("EmpfaengerKontoverbindung1", "Laenderkennzeichen1") = 280
            GUEB.Value("EmpfaengerKontoverbindung1", "Kreditinstitutcode1") = LeftS(Trim(Ueberweisung.EMPFAENGER_BLZ), 8)
            GUEB.Value("EmpfaengerNameEins1", 1) = LeftS(Trim(Ueberweisung.EMPFAENGER_NAME), 27)
            GUEB.Value("Zahlungsbetrag1", "Wert1") = Zahlformat(Ueberweisung.BETRAG, ZAHLFORMAT_ART.ZA_BuchungsSaldo, True, False, 2)
            GUEB.Value("Zahlungsbetrag1", "Waehrung1") = LeftS(Ueberweisung.WAEHRUNG, 3)
            GUEB.Value("Textschluessel1", 1) = 51
            GUEB.Value("Textschluesselergaenzung1", 1) = ""

            'Add the comments, if filled
            Dim VZWfeld() As String = Split(LeftS(Ueberweisung.VERWENDUNGSZWECK1, 27) & Environment.NewLine & LeftS(Ueberweisung.VERWENDUNGSZWECK2, 27) & Environment.NewLine & LeftS(Ueberweisung.VERWENDUNGSZWECK3, 27) & Environment.NewLine & LeftS(Ueberweisung.VERWENDUNGSZWECK4, 27), Environment.NewLine)
            ' Field names start at Zeile1 and only advance on a written line, which keeps the
            ' numbering free of gaps.
            LINT_Zeilen = 1
            For i = LBound(VZWfeld) To UBound(VZWfeld)
                If VZWfeld(i) <> "" Then
                    GUEB.Value("Verwendungszweck1", "Zeile" & LINT_Zeilen) = LeftS(VZWfeld(i), 27)
                    LINT_Zeilen += 1
                End If
            Next

            Dim LHBCI_Message_retour As BankingApplicationComponents.IBACMessage
            LHBCI_Message_retour = HBCINet.BAC.Dialog.ExecuteSegment(GUEB)

            Dim LClass_ReportResult As HBCINet.Helper.Report
            LClass_ReportResult = HBCINet.BAC.ReportResult(LHBCI_Message_retour, GUEB)

            Protokoll_ergaenzen(LClass_ReportResult.RueckgabeText)


            ' The transfer is marked done and its HBCI flag cleared only when the bank reports
            ' success, so it is not sent again. A failed save is reported but does not undo the
            ' flags.
            If LClass_ReportResult.RueckgabeStatus Then 'kein Fehler
                Ueberweisung.UEBERWEISUNG_DURCHGEFUEHRT = 1
                Ueberweisung.AUSFUEHREN_HBCI = False
                If Ueberweisung.EinzelAendern(GSQLServer, GMandant) = False Then Agenten_Speak("Fehler beim Sichern", "Die Überweisung kann nicht gesichert werden: " & Ueberweisung.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Info)
            Else
                Agenten_Speak("Fehler beim überweisen", "Die Überweisung kann nicht ausgeführt werden: " & LClass_ReportResult.RueckgabeText, True, True, AgentenSpeakIcons.Info)
            End If

        Catch ex As Exception
            ' Any exception is logged and shown, and the transfer is still returned. It keeps
            ' whatever flags were set before the exception.
            Protokoll_ergaenzen(ex.Message)
            Fehler.Anzeige("ERROR", "Überweisungen_durchführen_HBCI_Einzel_BBAN", ex, ex.Message, True, True, False)
        End Try

        Return Ueberweisung
    End Function

    ''' <summary>
    ''' SEPA-Überweisung - Sammel HBCI
    ''' </summary>
    ''' <param name="UeberweisungsListe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HBCI_Ueberweisung_SEPASammel(ByVal UeberweisungsListe As List(Of FIMANUeberweisung)) As List(Of FIMANUeberweisung)
        'Setup the message
        Dim FHGV As FIMANHbciGeschaeftsvorfaelle = FIMANHbciGeschaeftsvorfaelle.Parameter_Laden_BankingHBCI(Hauptmenue_MDIForm.NotifyIcon1)

        ' Without HKCCM support in the loaded bank parameters nothing is sent, and the list comes
        ' back unchanged.
        If FHGV.HBCI_HKCCM Then
            Dim GUEB As BankingApplicationComponents.BACSegment = HBCINet.BAC.CreateTransactionSegment("HKCCM")
            Dim SCT As BankingApplicationComponents.BACSepaMessage = New BankingApplicationComponents.BACSepaMessageClass
            SCT.Segment = GUEB
            SCT.FromAccount = HBCINet.BAC.Account

            Dim SAMMEL_UEBERWEISUNGEN_SUMME As Decimal = 0
            Dim SAMMEL_UEBERWEISUNGEN_WAEHRUNG As String = ""
            Dim LGesendet As New List(Of Integer)
            If UeberweisungsListe.Count > 0 Then
                For Zeile As Integer = 0 To UeberweisungsListe.Count - 1
                    ' Only entries that are due (TERMIN_DATUM not after now) and flagged for HBCI
                    ' are taken. All others stay as they are.
                    If UeberweisungsListe(Zeile).TERMIN_DATUM <= Now And UeberweisungsListe(Zeile).AUSFUEHREN_HBCI = True Then

                        Dim LUeberweisung As FIMANUeberweisung = UeberweisungsListe(Zeile)
                        If LUeberweisung.AUSFUEHREN_SEPA Then
                            ' The first SEPA entry fixes the batch currency. Entries in another
                            ' currency are passed over and keep their flags for a later run.
                            If SAMMEL_UEBERWEISUNGEN_WAEHRUNG = "" Then SAMMEL_UEBERWEISUNGEN_WAEHRUNG = LeftS(LUeberweisung.WAEHRUNG, 3)
                            If SAMMEL_UEBERWEISUNGEN_WAEHRUNG = LeftS(LUeberweisung.WAEHRUNG, 3) Then 'nur Überweisungen mit gleicher Währung (HKCCM Sammelüberweisungen)
                                'Sammel-Überweisung - hinzufügen
                                Dim so As BankingApplicationComponents.BACSepaOrder = SCT.Orders.Add
                                Dim recipient As BankingApplicationComponents.BACAccount = New BankingApplicationComponents.BACAccountClass
                                'hier auch bei SEPA-Überweisung. Nutzer sehr groß schreiben!
                                recipient.NameEins = LeftS(Trim(LUeberweisung.EMPFAENGER_NAME), 27) '27
                                recipient.IBAN = LeftS(LUeberweisung.EMPFAENGER_IBAN, 34)
                                recipient.BIC = LeftS(LUeberweisung.EMPFAENGER_BIC, 11)

                                so.Amount = Zahlformat(LUeberweisung.BETRAG, ZAHLFORMAT_ART.ZA_BuchungsSaldo, True, False, 2) 'Eurobetrag
                                ' The running total is written to Summenfeld1, so it must add
                                ' exactly the amounts given to the orders.
                                SAMMEL_UEBERWEISUNGEN_SUMME += so.Amount
                                so.CurrencyCode = LeftS(LUeberweisung.WAEHRUNG, 3) 'BetragWaehrung
                                Dim VZW, L1 As String

                                'BEREINIGEN!
                                L1 = LeftS(LUeberweisung.VERWENDUNGSZWECK1, 27)
                                ' The four purpose lines are joined without a separator, each cut
                                ' to 27 characters, giving at most 108. For example, "Rechnung 12"
                                ' and "Kunde 7" become "Rechnung 12Kunde 7".
                                If LeftS(LUeberweisung.VERWENDUNGSZWECK2, 27).Length > 0 Then L1 &= LeftS(LUeberweisung.VERWENDUNGSZWECK2, 27)
                                If LeftS(LUeberweisung.VERWENDUNGSZWECK3, 27).Length > 0 Then L1 &= LeftS(LUeberweisung.VERWENDUNGSZWECK3, 27)
                                If LeftS(LUeberweisung.VERWENDUNGSZWECK4, 27).Length > 0 Then L1 &= LeftS(LUeberweisung.VERWENDUNGSZWECK4, 27)
                                VZW = L1
                                so.Purpose = VZW 'Verwendungszweck
                                so.ToAccount = recipient

                                LGesendet.Add(Zeile)

                                FIMANLogging.Add("HBCI_Ueberweisung_SEPASammel", "Sammelüberweisung (" & recipient.NameEins & "):" & VZW, "24.04.22.2061", GSQLServer, GMandant)
                            End If
                        End If
                    End If
                Next
                GUEB.Value("Summenfeld1", "Wert1") = SAMMEL_UEBERWEISUNGEN_SUMME
                GUEB.Value("Summenfeld1", "Waehrung1") = LeftS(SAMMEL_UEBERWEISUNGEN_WAEHRUNG, 3)

                Dim LHBCI_Message_retour As BankingApplicationComponents.BACMessage = HBCINet.BAC.Dialog.ExecuteSegment(GUEB)

                Dim LClass_ReportResult As HBCINet.Helper.Report
                LClass_ReportResult = HBCINet.BAC.ReportResult(LHBCI_Message_retour, GUEB)
                'Protokoll
                FIMANLogging.Add("Überweisungen_durchführen_HBCI_Einzel", LClass_ReportResult.RueckgabeText, "24.04.22.2061", GSQLServer, GMandant)

                Protokoll_ergaenzen(LClass_ReportResult.RueckgabeText)
                If LClass_ReportResult.RueckgabeStatus Then 'kein Fehler
                    For Each LZeile As Integer In LGesendet
                        Dim LUeberweisung As FIMANUeberweisung = UeberweisungsListe(LZeile)
                        LUeberweisung.AUSFUEHREN_HBCI = False
                        LUeberweisung.UEBERWEISUNG_DURCHGEFUEHRT = 1
                        UeberweisungsListe(LZeile) = LUeberweisung

                        If LUeberweisung.EinzelAendern(GSQLServer, GMandant) = False Then Agenten_Speak("Fehler beim Sichern", "Die Überweisung kann nicht gesichert werden: " & LUeberweisung.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Info)
                    Next
                Else
                    Agenten_Speak("Fehler beim überweisen", "Die Überweisung kann nicht ausgeführt werden: " & LClass_ReportResult.RueckgabeText, True, True, AgentenSpeakIcons.Info)
                End If
            End If
        End If

        Return UeberweisungsListe
    End Function

    Public Function HBCI_Ueberweisung_SEPA(ByVal ueberweisung As FIMANUeberweisung) As FIMANUeberweisung

        Try
            'Setup the message
            Dim SUEB As BankingApplicationComponents.BACSegment = New BankingApplicationComponents.BACSegmentClass

            SUEB = HBCINet.BAC.CreateTransactionSegment("HKCCS")
            Dim SCT As BankingApplicationComponents.BACSepaMessage = New BankingApplicationComponents.BACSepaMessageClass
            SCT.Segment = SUEB
            SCT.FromAccount = HBCINet.BAC.Account
            Dim so As BankingApplicationComponents.BACSepaOrder = SCT.Orders.Add


            Dim recipient As BankingApplicationComponents.BACAccount = New BankingApplicationComponents.BACAccountClass

            recipient.NameEins = LeftS(Trim(ueberweisung.EMPFAENGER_NAME), 27) '27
            recipient.IBAN = LeftS(ueberweisung.EMPFAENGER_IBAN, 34)
            ' Here the BIC is only set when one is given. The batch path above always assigns it.
            If ueberweisung.EMPFAENGER_BIC <> "" Then recipient.BIC = LeftS(ueberweisung.EMPFAENGER_BIC, 11)
            so.ToAccount = recipient

            so.Amount = Zahlformat(ueberweisung.BETRAG, ZAHLFORMAT_ART.ZA_BuchungsSaldo, True, False, 2) 'Eurobetrag
            so.CurrencyCode = LeftS(ueberweisung.WAEHRUNG, 3) 'BetragWaehrung
            Dim VZW, L1 As String

            'BEREINIGEN!
            L1 = LeftS(ueberweisung.VERWENDUNGSZWECK1, 27)
            ' Same joining as in the batch: no separator, at most 4 × 27 characters.
            If LeftS(ueberweisung.VERWENDUNGSZWECK2, 27).Length > 0 Then L1 &= LeftS(ueberweisung.VERWENDUNGSZWECK2, 27)
            If LeftS(ueberweisung.VERWENDUNGSZWECK3, 27).Length > 0 Then L1 &= LeftS(ueberweisung.VERWENDUNGSZWECK3, 27)
            If LeftS(ueberweisung.VERWENDUNGSZWECK4, 27).Length > 0 Then L1 &= LeftS(ueberweisung.VERWENDUNGSZWECK4, 27)
            VZW = L1
            so.Purpose = VZW 'Verwendungszweck


            Dim LHBCI_Message_retour As BankingApplicationComponents.BACMessage = TryCast(HBCINet.BAC.Dialog.ExecuteSegment(SUEB), BankingApplicationComponents.BACMessage)

            Dim LClass_ReportResult As HBCINet.Helper.Report
            LClass_ReportResult = HBCINet.BAC.ReportResult(LHBCI_Message_retour, SUEB)
            'Protokoll
            FIMANLogging.Add("Überweisungen_durchführen_HBCI_Einzel", LClass_ReportResult.RueckgabeText, "24.04.22.2061", GSQLServer, GMandant)

            Protokoll_ergaenzen(LClass_ReportResult.RueckgabeText)

            If LClass_ReportResult.RueckgabeStatus Then 'kein Fehler
                ueberweisung.UEBERWEISUNG_DURCHGEFUEHRT = 1
                ueberweisung.AUSFUEHREN_HBCI = False
                If ueberweisung.EinzelAendern(GSQLServer, GMandant) = False Then Agenten_Speak("Fehler beim Sichern", "Die Überweisung kann nicht gesichert werden: " & ueberweisung.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Info)
            Else
                Agenten_Speak("Fehler beim überweisen", "Die Überweisung kann nicht ausgeführt werden: " & LClass_ReportResult.RueckgabeText, True, True, AgentenSpeakIcons.Info)
            End If
        Catch ex As Exception
            Protokoll_ergaenzen(ex.Message)
            Fehler.Anzeige("ERROR", "Überweisungen_durchführen_HBCI_Einzel_SEPA", ex, ex.Message, True, True, False)
        End Try

        Return ueberweisung
    End Function

#End Region
#Region "REPORTING - Kontoumsätze, Depotbestand, Wertpapier- und Devisenumsätze"

    Public Sub ReportErr()
        'HBCI errors generation
        Dim strMsg As String
        ' Reads the VB Err object, so this only reports something after an error was raised in
        ' that context. The number is shown both in decimal and in hex.
        strMsg = "Fehlernummer: " & Err().Number & " (0x" & Hex(Err().Number) & ")" & vbCrLf _
            & "Fehlertext: " & Err().Description & vbCrLf _
            & "Fehlerquelle: " & Err().Source

        Agenten_Speak("HBCI-Fehler", strMsg, True, True, AgentenSpeakIcons.None)

    End Sub

#End Region

    ''' <summary>
    ''' Format a single Depot entry
    ''' </summary>
    Private Function FormatDepotEntry(ByVal aEntry As BACSwiftStatementOfHoldingsEntry) As String

        Dim s As String = ""
        Try
            Dim sig As String
            Dim sKurswert As String
            Dim myWkn As String
            myWkn = aEntry.WKN
            ' The ISIN is used when no WKN is present, so the first column is never left empty by
            ' a missing WKN.
            If myWkn = "" Then myWkn = aEntry.ISIN
            Dim myIdentification() As String = Split(aEntry.IdentificationOfSecurities, vbCrLf)

            ' Padding with 80 spaces and taking the right 19 characters right-aligns the quantity.
            ' A longer value loses its leftmost characters.
            Dim myBestand As String = aEntry.SecuritiesType & " " & RightS(Space(80) & aEntry.SecuritiesQuantity, 19)

            s &= Pad(myWkn, 12) & "  "
            '/// Identification
            s += Pad(myIdentification(0), 30) & "  "
            s += myBestand & vbCrLf
            '/// Zusatzzeilen
            Dim i As Integer
            ' Extra identification lines are indented by 14, the 12-character WKN column plus two
            ' spaces, so they line up under the first identification line.
            For i = LBound(myIdentification) + 1 To UBound(myIdentification)
                s += Space(14) + myIdentification(i) & vbCrLf
            Next
            'Kurswert
            If aEntry.ValueCurrencyCode <> "" Then

                sKurswert = aEntry.ValueCurrencyCode & " " & FormatAmount(aEntry.ValueAmount, False)
                ' The label is 32 characters wide, so the amount starts at column 46, the same as
                ' the footer's separator.
                s += Space(14) + "Kurswert                        " + sKurswert & vbCrLf
            End If
            'Werteinheit
            If aEntry.PricePerUnitCurrencyCode <> "" Then

                sKurswert = aEntry.PricePerUnitCurrencyCode & " " & FormatAmount(aEntry.PricePerUnitAmount, False)
                s += Space(14) + "Preis per Einheit               " + sKurswert & vbCrLf
            End If
            s += vbCrLf
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FormatDepotEntry", ex, ex.Message, True, True, False)
        End Try
        Return s
    End Function

    ''' <summary>
    ''' Left-aligns s in n characters and cuts longer strings. At most 80 padding characters are
    ''' added, and s itself is not changed.
    ''' </summary>
    Public Function Pad(ByRef s As String, ByVal n As Integer) As String

        Return LeftS(s & Space(80), n)
    End Function

    Public Function FormatAmount(ByVal cy As Decimal, Optional ByVal fIncludeSign As Boolean = True) As String

        If fIncludeSign = True Then
            ' The sign comes after the number. With two format sections zero takes the first one,
            ' so 0 gives "0.00+" and -1234.5 gives "1,234.50-". Separators follow the current
            ' culture, and the result is right-aligned to 19 characters.
            Return RightS(Space(80) & Format(cy, "###,###,###,##0.00+;###,###,###,##0.00-"), 19)
        Else
            Return RightS(Space(80) & Format(cy, "###,###,###,##0.00"), 19)
        End If
    End Function

    ''' <summary>
    ''' Format the MT571 Message's footer (Depot balance(s))
    ''' </summary>
    Private Function FormatDepotFooter(ByVal aMT571 As BACSwiftStatementOfHoldings) As String

        Dim s As String = ""
        Try
            If aMT571.FinalValueCurrencyCode <> "" Then
                ' The separator starts at column 46 (14 + the 32-character label) and is 23 wide:
                ' a 3-letter currency, a space and the 19-character amount.
                s = vbCrLf & LeftS(Space(80), 46) & LeftS(("-----------------------"), 23) & vbCrLf
                s += Space(14) + "Endgültiger Wert                " & aMT571.FinalValueCurrencyCode &
                        " " & FormatAmount(aMT571.FinalValueAmount, False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FormatDepotFooter", ex, ex.Message, True, True, False)
        End Try
        Return s
    End Function

    ''' <summary>
    ''' Format a MT940 statement line
    ''' </summary>
    ''' <param name="aLine">Statement line to format (This code does not assume ordering, working from the BACStatementLines collection)</param>
    Private Function FormatMT940Line(ByVal aLine As BACSwiftStatementLine, ByVal LStr_Kontonummer As String) As String

        Dim s As String = ""
        Dim n As Integer
        Dim i As Integer
        ' Slots 0 to 5 receive the first six purpose lines. Lines beyond that are displayed but
        ' not stored.
        Dim Zeile(5) As String
        Dim myPurpose As String
        Try
            myPurpose = aLine.Purpose
            s &= Format(aLine.ValidityDate, "dd.MM.yyyy") & " " & Format(aLine.EntryDate, "dd.MM.yyyy") & " " & LeftS(aLine.BusinessTransactionText & Space(80), 27) & " "
            ' Debits go into a second amount column, 19 characters further right, and are shown as
            ' positive with "+". The column, not the sign, tells debit from credit.
            If aLine.Amount < 0 Then
                s &= Space(19) & FormatAmount((aLine.Amount * -1), True)
            Else
                s &= FormatAmount(aLine.Amount)
            End If
            '  "22.04.2011 22.04.2011 Überweisung                 123,45 +              EUR" & vbCrLf

            s &= " " & aLine.CurrencyCode & vbCrLf
            If Len(aLine.OriginalCurrencyCode) > 0 Then
                s &= "                  " & aLine.OriginalCurrencyCode & " " & FormatAmount(aLine.OriginalAmount, False) & vbCrLf
            End If
            '/// Purpose and comment lines
            i = 0
            While (Len(myPurpose) > 0)
                ' InStr is 1-based and vbCrLf is two characters. For "AB" & vbCrLf & "C", n = 3,
                ' the line is "AB" and the rest is "C".
                n = InStr(1, myPurpose, vbCrLf)
                If n > 0 Then
                    s &= "                      " & LeftS(myPurpose, n - 1) & vbCrLf
                    If i <= 5 Then Zeile(i) = LeftS(myPurpose, n - 1)
                    myPurpose = Mid(myPurpose, n + 2)
                Else
                    s &= "                      " & myPurpose & vbCrLf
                    If i <= 5 Then Zeile(i) = myPurpose
                    myPurpose = ""
                End If
                i += 1
            End While

            'Save letzte Kontobewegung im Datum
            If aLine.EntryDate > dtVon.Value Then dtBis.Value = aLine.ValidityDate
            ' Dates are stored as OLE Automation double values.
            Ueberweisungs_Modul.Überweisungen_HBCI_Kontoauszug_AuszugsZeile_speichern(LStr_Kontonummer, aLine.ValidityDate.ToOADate(), aLine.EntryDate.ToOADate(), aLine.BusinessTransactionText, aLine.Amount, aLine.CurrencyCode, aLine.OriginalCurrencyCode, aLine.OriginalAmount, aLine.Name, Zeile(0), Zeile(1), Zeile(2), Zeile(3), Zeile(4), Zeile(5), aLine.AccountNumber, aLine.BankCode, aLine.BusinessTransactionCode, aLine.InstitutionReference, aLine.PrimaNoteNumber, aLine.TextKeySupplement, aLine.TransactionType)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FormatMT940Line", ex, ex.Message, True, True, False)
        End Try
        Return s
    End Function

    Private Function FormatMT940Footer(ByVal aMT940 As BACSwiftStatement, ByVal LStr_Kontakt As String) As String

        Dim s As String = ""
        Try
            s = s & vbCrLf & "alter Kontostand (" & aMT940.OpeningBalanceDate & ") " & aMT940.OpeningBalanceCurrencyCode & " " & FormatAmount(aMT940.OpeningBalanceAmount) & vbCrLf & "neuer Kontostand (" & aMT940.ClosingBalanceDate & ") " & aMT940.ClosingBalanceCurrencyCode & " " & FormatAmount(aMT940.ClosingBalanceAmount)
            ' Str always uses "." as the decimal separator and puts a leading space before
            ' non-negative numbers, whatever the current culture.
            GSI_HBCI_HKKAZ_Summe_alt.Text = Str(aMT940.OpeningBalanceAmount)
            GSI_HBCI_HKKAZ_Summe_neu.Text = Str(aMT940.ClosingBalanceAmount)
            ' The balances are saved from the text controls' Zahl values, not directly from the
            ' statement amounts.
            Ueberweisungs_Modul.Überweisungen_HBCI_Kontoauszug_Summen_speichern(1, LStr_Kontakt, "", "", GSI_HBCI_HKKAZ_Summe_alt.Zahl, aMT940.OpeningBalanceDate.ToOADate(), GSI_HBCI_HKKAZ_Summe_neu.Zahl, aMT940.ClosingBalanceDate.ToOADate())
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FormatMT940Footer", ex, ex.Message, True, True, False)
        End Try

        Return s
    End Function

#Region "Code used for parsing MT940/MT571 responses"

    ''' <summary>
    ''' Switches to one line per entry and rebuilds the display through the Combo5 handler.
    ''' </summary>
    Private Sub Option10_Click(sender As Object, e As EventArgs) 'einzeilig
        GBoo_Kontoauszug_mehrzeilig_anzeigen = False
        Combo5_SelectedIndexChanged()
    End Sub
    ''' <summary>
    ''' Switches to multi-line entries and rebuilds the display the same way.
    ''' </summary>
    Private Sub Option11_Click(sender As Object, e As EventArgs) 'MehrZeilig 
        GBoo_Kontoauszug_mehrzeilig_anzeigen = True
        Combo5_SelectedIndexChanged()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Online_Banking")
    End Sub
#End Region

End Class
