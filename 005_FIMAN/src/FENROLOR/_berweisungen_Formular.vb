Imports FIMAN
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.FIMAN
Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

#Region "Initialization"


#End Region

#Region "Depot"
    Sub Depotauszug_anzeigen()
        Dim LDO_Return As BankingApplicationComponents.BACDataObject
        Dim LBoo_Kontofestgestellt As Boolean

        HelperModul.OKON()
        Try
            LDO_Return = New BankingApplicationComponents.BACDataObject
            txtDepotauszug.Text = ""
            LBoo_Kontofestgestellt = False
            Dim LHKWPD As BankingApplicationComponents.BACSegment = HBCINet.BAC.CreateTransactionSegment("HKWPD")
            ' All four fields come from the account currently set on HBCINet.BAC, not from the
            ' combo boxes.
            LHKWPD("Depot1", "Depotnummer1") = CType(HBCINet.BAC.Account, BankingApplicationComponents.BACAccount).AccountNumber
            LHKWPD("Depot1", "Unterkontomerkmal1") = CType(HBCINet.BAC.Account, BankingApplicationComponents.BACAccount).SubAccountNumber
            LHKWPD("Depot1", "Laenderkennzeichen1") = CType(HBCINet.BAC.Account, BankingApplicationComponents.BACAccount).CountryCode
            LHKWPD("Depot1", "Kreditinstitutcode1") = CType(HBCINet.BAC.Account, BankingApplicationComponents.BACAccount).BankCode
            Try
                HBCI_DepotAbfrage(LDO_Return, LHKWPD, LBoo_Kontofestgestellt)
                Dim LRet As New StringBuilder
                Dim LStr_Tag As String
                Dim LInt_TextPos As Integer
                Dim LStr_WKN_ISIn As String
                Dim LStr_Bezeichnung As String
                Dim LStr_Menge As String
                Dim LDae_DateOfPrice As Date

                If LBoo_Kontofestgestellt Then
                    Dim LMT944 As New DDBACSWIFT.BACSwiftStatementOfHoldings
                    CType(LDO_Return, BankingApplicationComponents.IBACDataObject2).WriteToObject(LMT944)

                    LRet.Append("Depotauszug Nummer " & LMT944.PageNumber & " Konto " & LMT944.SafekeepingAccount & vbNewLine & vbNewLine)
                    LRet.Append("WKN/ISIN     Bezeichnung                    Datum                   Stück                Kurs               Summe    Währung" + vbNewLine + vbNewLine)
                    For Each LElement As DDBACSWIFT.BACSwiftStatementOfHoldingsEntry In LMT944.StatementOfHoldingsEntries
                        LStr_WKN_ISIn = LElement.WKN
                        If LStr_WKN_ISIn Is Nothing Then
                            LStr_WKN_ISIn = LElement.ISIN
                        End If

                        ' The first line of IdentificationOfSecurities fills the description
                        ' column; any further lines are printed below on indented continuation
                        ' rows.
                        LInt_TextPos = LElement.IdentificationOfSecurities.IndexOf(vbNewLine)
                        If LInt_TextPos = -1 Then
                            LStr_Bezeichnung = LElement.IdentificationOfSecurities
                        Else
                            LStr_Bezeichnung = LElement.IdentificationOfSecurities.Substring(0, LInt_TextPos)
                        End If
                        Dim LDOU_Menge As Double = LElement.SecuritiesQuantity
                        ' The leading spaces are cut back to the rightmost 19 characters,
                        ' right-aligning the value. "1.234,567" becomes ten spaces plus nine
                        ' characters.
                        LStr_Menge = (Helper.RightS("                                                         " + Helper.Zahlformat(LElement.SecuritiesQuantity, ZAHLFORMAT_ART.COMMAVALUE_7_DEFAULT, True, True, 3), 19))
                        LStr_Tag = Format(LElement.DateOfPrice, "dd.MM.yyyy")
                        ' CDate(Nothing) is Date.MinValue, so the first entry sets the date and
                        ' later entries only move it earlier. With no entries it stays MinValue
                        ' and is saved that way.
                        If LDae_DateOfPrice = CDate(Nothing) Then
                            LDae_DateOfPrice = LElement.DateOfPrice
                        Else
                            If LDae_DateOfPrice > LElement.DateOfPrice Then
                                LDae_DateOfPrice = LElement.DateOfPrice
                            End If
                        End If
                        Dim LDOU_Betrag As Double = LElement.PricePerUnitAmount
                        ' Unlike quantity and sum, the price is not passed through Zahlformat; it
                        ' uses the default string conversion of the value.
                        Dim LStr_Kurs As String = (Helper.RightS("                                                         " & LElement.PricePerUnitAmount, 19))
                        Dim LStr_Währung As String = LElement.PricePerUnitCurrencyCode
                        ' Computed in Double. 10 units at 12.50 give 125.00.
                        Dim LBetrag As Double = LDOU_Menge * LDOU_Betrag
                        Dim LStr_Summe As String = (Helper.RightS("                                                         " + Helper.Zahlformat(LBetrag, ZAHLFORMAT_ART.COMMAVALUE_7_DEFAULT, True, True, 2), 19))
                        LRet.Append(Pad(LStr_WKN_ISIn, 12) + " " + Pad(LStr_Bezeichnung, 30) + " " + Pad(LStr_Tag, 12) + " " + Pad(LStr_Menge, 19) + " " + Pad(LStr_Kurs, 19) + " " + Pad(LStr_Summe, 19) + " " + Pad(LStr_Währung, 3) + vbNewLine)
                        If LInt_TextPos <> -1 Then
                            ' The +2 skips both characters of vbNewLine (CR LF).
                            LStr_Bezeichnung = LElement.IdentificationOfSecurities.Substring(LInt_TextPos + 2)
                            LInt_TextPos = LStr_Bezeichnung.IndexOf(vbNewLine)
                            While LInt_TextPos <> -1
                                ' Thirteen spaces equal the 12-character WKN/ISIN column plus its
                                ' separator, so continuation text lines up under the description.
                                LRet.Append("             " + Pad(LStr_Bezeichnung.Substring(0, LInt_TextPos), 30) + vbNewLine)
                                LStr_Bezeichnung = LStr_Bezeichnung.Substring(LInt_TextPos + 2)
                                LInt_TextPos = LStr_Bezeichnung.IndexOf(vbNewLine)
                            End While
                            If LStr_Bezeichnung.Length > 0 Then
                                LRet.Append("             " + Pad(LStr_Bezeichnung, 30) + vbNewLine)
                            End If
                        End If
                    Next

                    If LMT944.FinalValueCurrencyCode IsNot Nothing Then
                        LRet.Append(vbNewLine)
                        Dim s2 As String = (Helper.RightS("                                                         " + Helper.Zahlformat(LMT944.FinalValueAmount, ZAHLFORMAT_ART.COMMAVALUE_7_DEFAULT, True, True, 2), 19))
                        ' 16 characters of label plus 81 spaces reach column 97, where the Summe
                        ' column starts (12+1+30+1+12+1+19+1+19+1), so the final value aligns
                        ' under the sums.
                        LRet.Append("Endgültiger Wert" + Space(81) + s2 + " " + LMT944.FinalValueCurrencyCode + vbNewLine + vbNewLine)

                    End If
                End If
                ' Runs even when nothing was received: an empty text is shown and still saved.
                txtDepotauszug.Text = LRet.ToString

                ' Stays empty unless the chart of accounts has a non-empty number for the selected
                ' bank connection.
                Dim LStr_ErsatzKonto As String = ""
                Dim LKOP_Konto As New FIMANKontenplan
                LKOP_Konto = FIBU_Modul.HBCIKonto_inKontenplan_suchen(FIMANParameter.GStr_BuchungsJahr, Helper.Trim(CbBankverbindung.Text), FIMANDatenbank.GSQLServer)
                If Not IsNothing(LKOP_Konto.Nummer) Then
                    If LKOP_Konto.Nummer <> "" Then
                        LStr_ErsatzKonto = LKOP_Konto.Nummer
                    End If
                End If

                Dim LStr_Auszug As String = LRet.ToString
                ' File type 3 is the same code that HBCI_Daten_laden maps to .DPA.
                HBCIKontoinformationen_speichern(3, LStr_ErsatzKonto, LStr_Auszug, LDae_DateOfPrice)
            Catch ex As Exception
                ' Covers the query, formatting and saving; the outer handler covers segment
                ' creation and the account casts.
                Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKWPD", "(Depotauszug)", "Depotauszug_anzeigen1", ex)
            End Try

        Catch ex As Exception
            Fehler_NichtUnterstuetzerGeschaeftsvorfall_pruefen("HKWPD", "(Depotauszug)", "Depotauszug_anzeigen2", ex)
        End Try
    End Sub

    ' Depotabfrage - Depotabfrageparameter 1 wegen Aufsetzen

    Private Sub HBCI_DepotAbfrage(ByVal oDataObject As BankingApplicationComponents.BACDataObject,
                                  ByRef oHKWPD As BankingApplicationComponents.BACSegment,
                                  ByRef fHaveSomething As Boolean)
        Dim sAufsetzpunkt As String = ""

        fHaveSomething = False
        Do
            ' Called before every ExecuteSegment, so a TAN typed in the UI is attached to the next
            ' execution only.
            SupplyTAN()
            Dim LIBA_Message As BankingApplicationComponents.IBACMessage = HBCINet.BAC.Dialog.ExecuteSegment(oHKWPD)
            Dim LHBCI_Ergebnis As HBCINet.Helper.Report
            Dim LueberweisungsAuftragDaten As New FIMANUeberweisung()

            LHBCI_Ergebnis = HBCINet.BAC.ReportResult(LIBA_Message, oHKWPD)
            Protokoll_ergaenzen(LHBCI_Ergebnis.RueckgabeText)
            Dim LIBT_Transaction As BankingApplicationComponents.BACTransaction = LIBA_Message.Transactions(0)
            Dim LIBS_Segment As BankingApplicationComponents.IBACSegment
            Dim LIBD_DataObject As BankingApplicationComponents.BACDataObject
            ' Only a reply with exactly one response segment is read; with none or several,
            ' nothing is added and fHaveSomething stays False.
            If LIBT_Transaction.ResponseSegments.Count = 1 Then
                LIBS_Segment = LIBT_Transaction.ResponseSegments(0)
                LIBD_DataObject = TryCast(LIBS_Segment("Depotaufstellung1", 1), BankingApplicationComponents.BACDataObject)

                If LIBD_DataObject IsNot Nothing Then
                    fHaveSomething = True
                    ' Each received part is appended to the string already in oDataObject, so
                    ' several passes build one continuous data block.
                    oDataObject.PutString(oDataObject.GetString + LIBD_DataObject.GetString())
                End If
            End If
            ' An empty continuation point ends the loop; a non-empty one is written into
            ' Aufsetzpunkt1 so the next pass asks for the next part.
            sAufsetzpunkt = LHBCI_Ergebnis.Aufsetzpunkt
            If sAufsetzpunkt.Length = 0 Then
                Exit Do
            End If
            oHKWPD("Aufsetzpunkt1", 1) = sAufsetzpunkt
        Loop
    End Sub

    ' Formatiert die Ausgabe vom BuildOutText ##################################################################################################
    Public Function BuildOutText(ByVal oMT940 As DDBACSWIFT.BACSwiftStatement) As String
        Dim sText As New StringBuilder
        Try

            ' Build StatementText by using the TargetStatement
            sText.AppendFormat("Kontoauszug Nummer {0} Konto {1}" + vbNewLine, oMT940.StatementNumber, oMT940.AccountIdentificationCode)
            sText.AppendFormat(vbNewLine)
            sText.AppendFormat("Wert Tag Bu.Tag     Vorgang" + Space(25) + "Betrag" + vbNewLine)
            sText.AppendFormat(vbNewLine)

            For Each LElement As DDBACSWIFT.BACSwiftStatementLine In oMT940.StatementLines
                Dim sValidityDate As String
                If LElement.RealValidityDate Is Nothing Then
                    sValidityDate = New String(" "c, 8)
                Else
                    ' RealValidityDate is YYMMDD and is rearranged to DD.MM.YY. The eight spaces
                    ' used when it is missing keep the same width.
                    sValidityDate = String.Format("{0}.{1}.{2}", LElement.RealValidityDate.Substring(4, 2), LElement.RealValidityDate.Substring(2, 2), LElement.RealValidityDate.Substring(0, 2))
                End If

                ' Debitbetrag
                Dim sDebitAmount As String = ""
                Dim sCreditAmount As String = ""
                ' Only a positive amount goes to the first amount column; zero and negative
                ' amounts are negated into the second, so -25.00 is shown as 25.00 there.
                If LElement.Amount > Decimal.Zero Then
                    ' Kreditbetrag
                    sDebitAmount = HBCINet.BAC.FormatAmount(LElement.Amount)
                    sCreditAmount = ""
                Else
                    ' Debitbetrag
                    ' Weil wir ein negatives Vorzeichen "verlieren" drehen wir es oeinfach um
                    sDebitAmount = ""
                    Dim val As Decimal = LElement.Amount * -1
                    sCreditAmount = HBCINet.BAC.FormatAmount(val)
                End If

                ' The transaction text is left-aligned in 27 characters; both amounts are
                ' right-aligned in 10.
                sText.AppendFormat("{0} {1} {2,-27} {3,10} {4,10} {5}" + vbNewLine, sValidityDate, HBCINet.BAC.FormatDate(LElement.EntryDate), LElement.BusinessTransactionText, sDebitAmount, sCreditAmount, LElement.CurrencyCode)
                If LElement.OriginalCurrencyCode IsNot Nothing Then
                    sText.AppendFormat("                    {0} {1}" + vbNewLine, LElement.OriginalCurrencyCode, HBCINet.BAC.FormatAmount(LElement.OriginalAmount))
                End If
                If LElement.Purpose IsNot Nothing Then
                    ' CR LF contains no regex metacharacters, so this splits on the literal line
                    ' break.
                    Dim s99() As String = Regex.Split(LElement.Purpose, vbNewLine)
                    For Each s As String In s99
                        sText.AppendFormat("                    {0}" + vbNewLine, s)
                    Next
                End If
            Next
            sText.AppendFormat(vbNewLine)
            sText.AppendFormat("alter Kontostand ({0}) {1} {2}" + vbNewLine, HBCINet.BAC.FormatDate(oMT940.OpeningBalanceDate), oMT940.OpeningBalanceCurrencyCode, HBCINet.BAC.FormatAmount(oMT940.OpeningBalanceAmount))
            sText.AppendFormat("neuer Kontostand ({0}) {1} {2}" + vbNewLine, HBCINet.BAC.FormatDate(oMT940.ClosingBalanceDate), oMT940.ClosingBalanceCurrencyCode, HBCINet.BAC.FormatAmount(oMT940.ClosingBalanceAmount))
        Catch ex As Exception
            ' On an error the text built so far is still returned.
            Fehler.Anzeige("ERROR", "UeberweisungenFormular_10", ex, ex.Message, True, True, False)
        End Try

        Return sText.ToString
    End Function

    ' Statement - Umsatzanzeigeparameter 2 - MT940 Sub getMT940 immer beim Start des Programms aufrufen falls eine neue Tan oder neue PIN benötigt wird

    Private Sub SupplyTAN()
        ' When the user provides an TAN in the UI then supply it with THIS transaction.
        If txtTAN.Text <> "" Then
            HelperModul.Info_Zeile("INFO", "TAN wird abgefragt", "", False)
            ' The textbox is cleared right after, so the same TAN is never supplied twice.
            HBCINet.BAC.Dialog.Security.Parameter("TAN") = txtTAN.Text
            txtTAN.Text = ""
        End If
    End Sub

    Private Sub Combo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBankverbindung_letzterKontoauszug.SelectedIndexChanged
        Dim LInt_SparteIndex As Integer
        Dim LInt_KontoIndex As Integer
        Dim LStr_ÜberweisungsAuftraggeberKonto As String
        If FIMANParameter.GBoo_Menues_anzeigen_FIBU Then
            ' Scans a fixed grid of 10 sections by 331 accounts; every matching entry reloads the
            ' statement, which is read for cboKontoNummer, not for the label just set.
            For LInt_SparteIndex = 0 To 9
                For LInt_KontoIndex = 0 To 330
                    If Trim(FIMANKontenplan.KontoDB(LInt_KontoIndex, LInt_SparteIndex).BankingHBCI_Text) = Trim(CbBankverbindung_letzterKontoauszug.Text) Then
                        LblKontonummerLetzterAuszug.Text = Trim(FIMANKontenplan.KontoDB(LInt_KontoIndex, LInt_SparteIndex).Nummer)
                        LStr_ÜberweisungsAuftraggeberKonto = cboKontoNummer.Text
                        If LStr_ÜberweisungsAuftraggeberKonto <> "" Then
                            TxtKontoauszug.Text = HBCI_Daten_laden(1, LStr_ÜberweisungsAuftraggeberKonto)
                        End If
                    End If
                Next LInt_KontoIndex
            Next LInt_SparteIndex
        Else
            ' T_ÜberweisungsKonto is used 1-based here, up to GInt_ÜberweisungsKonto_Anzahl.
            For LInt_KontoIndex = 1 To GInt_ÜberweisungsKonto_Anzahl
                If Trim(T_ÜberweisungsKonto(LInt_KontoIndex).KENNUNG2_TEXT) = Trim(CbBankverbindung_letzterKontoauszug.Text) Then
                    LblKontonummerLetzterAuszug.Text = Trim(T_ÜberweisungsKonto(LInt_KontoIndex).Nummer)
                    LStr_ÜberweisungsAuftraggeberKonto = cboKontoNummer.Text
                    If Kontoauszug_Laden_Überweisungen(LStr_ÜberweisungsAuftraggeberKonto, "", 0, 0) Then
                    End If
                End If
            Next LInt_KontoIndex
        End If
    End Sub

    Private Sub Combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKontoAusfuehren.SelectedIndexChanged
        ÜberweisungsÜbersichtHBCI_auflisten(CbKontonummer.Text)
    End Sub

    Function HBCI_Daten_laden(LInt_DateiArt As Integer, LStr_Kontakt As String) As String
        MBoo_Berechnung_läuft = True
        HBCI_Daten_laden = ""
        Dim LStr_Datei As String = ""
        ' 1 gives .HBK, 2 .HBS, 3 .DPA; any other value leaves the extension empty.
        If LInt_DateiArt = 1 Then
            LStr_Datei = ".HBK"
        ElseIf LInt_DateiArt = 2 Then
            LStr_Datei = ".HBS"
        ElseIf LInt_DateiArt = 3 Then
            LStr_Datei = ".DPA"
        End If
        ' A missing file returns an empty string.
        If Disk_Test2(FIMANMandant.GMandant.Datenpfad & LStr_Kontakt & LStr_Datei, True) Then
            Dim LStr_Line As String
            Dim LStr_Daten As String = ""
            Try
                Using LReader As New StreamReader(FIMANMandant.GMandant.Datenpfad & LStr_Kontakt & LStr_Datei, System.Text.Encoding.Default)
                    Do While Not LReader.EndOfStream
                        LStr_Line = LReader.ReadLine
                        ' Each line is prefixed with a line break, so a non-empty result always
                        ' starts with one. If reading fails, the lines read so far are returned.
                        LStr_Daten += Environment.NewLine + LStr_Line
                    Loop
                End Using
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "HBCI_Daten_laden", ex, ex.Message, True, True, False)
            End Try
            HBCI_Daten_laden = LStr_Daten
        End If
        MBoo_Berechnung_läuft = False
    End Function

#End Region

    Private Sub GradientNavigationButton1_Click(sender As Object, e As EventArgs) Handles btnService.Click
        Fenster_ausschalten()
        PanServiceDienste.Visible = True
        PanServiceDienste.BringToFront()
    End Sub

    Private Sub HBCI_Version0_Click(sender As Object, e As EventArgs) Handles HBCI_Version0.Click
        HBCINet.BAC.HBCIVersion = 0
    End Sub

    Private Sub HBCI_Version1_Click(sender As Object, e As EventArgs) Handles HBCI_Version1.Click
        HBCINet.BAC.HBCIVersion = 200
    End Sub

    Private Sub HBCI_Version2_Click(sender As Object, e As EventArgs) Handles HBCI_Version2.Click
        HBCINet.BAC.HBCIVersion = 201
    End Sub

    Private Sub HBCI_Version3_Click(sender As Object, e As EventArgs) Handles HBCI_Version3.Click
        HBCINet.BAC.HBCIVersion = 210
    End Sub

    Private Sub HBCI_Version4_Click(sender As Object, e As EventArgs) Handles HBCI_Version4.Click
        HBCINet.BAC.HBCIVersion = 220
    End Sub

    Private Sub HBCI_Version5_Click(sender As Object, e As EventArgs) Handles HBCI_Version5.Click
        HBCINet.BAC.HBCIVersion = 300
    End Sub

    Private Shared m_oMonitor As HBCI_Monitor

    ''' <summary>
    ''' Clearing the shared reference lets mnuMonitor_Click create a new window; without it
    ''' BringToFront would target the closed one.
    ''' </summary>
    Public Shared Sub MonitorWindowClosed()
        m_oMonitor = Nothing
    End Sub

    Private Sub mnuMonitor_Click(sender As Object, e As EventArgs)
        If m_oMonitor Is Nothing Then
            m_oMonitor = New HBCI_Monitor
            m_oMonitor.Show()
        Else
            m_oMonitor.BringToFront()
        End If
    End Sub

    Private Sub GradientNavigationButton2_Click(sender As Object, e As EventArgs) Handles btnDiensteHBCIMonitor.Click
        Aufrufen_HBCI_Monitor()
    End Sub



#Region "timer"


    Private Sub timerState_Tick(sender As Object, e As EventArgs) Handles timerState.Tick
        Try


            ' If InTimerCall = True then skip the timer until it is safe to proceed.
            If m_fInTimerCall Then
                Return
            End If

            If HBCINet.BAC.DialogHasBeenAborted Then

                m_fInTimerCall = True
                Agenten_Speak("HBCI-Zeitüberschreitung", "Die HBCI Verbindung wude vom Banksystem unterbrochen! Sie müssen sich erneut anmelden.", True, True, 0)

                Info_Zeile("WARNING", "Die HBCI Verbindung wude vom Banksystem unterbrochen! Sie müssen sich erneut anmelden.", "", False)

                FIMANLogging.Add("HBCI_Ueberweisungen_Formular", "Die HBCI Verbindung wude vom Banksystem unterbrochen! Sie müssen sich erneut anmelden.", "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                Call Abmelden()

            End If

        Catch ex As Exception
            ' Stops the timer so a failing check does not raise the error display on every tick.
            timerState.Enabled = False
            Call Fehler.Anzeige("ERROR", "Überweisungen_Formular:timerState_Tick", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

    Public Shared ReadOnly Property AppName As String
        Get
            Return "HBCI.Net"
        End Get
    End Property

    Public Shared ReadOnly Property MainForm As Überweisungen_Formular
        Get
            Return m_MainForm
        End Get
    End Property

    Private Sub roCommand3_Click(sender As Object, e As EventArgs) Handles btnAnmeldenAusfuehren.Click
        PanVerbindungAufbauen.Visible = True
        PanVerbindungAufbauen.BringToFront()

        Call Kennwort_HBCI_abfragen()
    End Sub

    Private Sub cmdHKUEB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAusfuehren.Click
        Überweisungen_durchführen_HBCI_Liste(CbKontonummer.Text)
    End Sub

    Sub Überweisungen_durchführen_HBCI_Liste(LStr_UeberweisungsKonto As String)
        ' Without a document number nothing is executed, booked or deleted.
        If TxtBelegDurchfuehrung.Text.Trim <> "" Then
            LbDurchgefuehrteUeberweisungen.Items.Clear()
            Dim LInt_Index As Integer
            Dim LStr_Usage As String
            Dim LStr_Valuta As String
            Dim LLST_Ueberweisungsauftrag As New List(Of FIMANUeberweisung)
            ' Überweisungen übernehmen und an HBCI weitergeben
            LLST_Ueberweisungsauftrag = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, MStr_Sortierung)
            ' An empty list executes nothing, but booking and the deletion prompt still run.
            If LLST_Ueberweisungsauftrag.Count <= 0 Then
            ElseIf chkSepaSammelueberweisung.Checked = False Then
                For LInt_Index = 0 To LLST_Ueberweisungsauftrag.Count - 1
                    ' Only orders that are due and flagged for HBCI are executed. And evaluates
                    ' both sides.
                    If LLST_Ueberweisungsauftrag(LInt_Index).TERMIN_DATUM <= Now And LLST_Ueberweisungsauftrag(LInt_Index).AUSFUEHREN_HBCI Then
                        ' SEPA_CBIC nur, wenn ausführendes Konto vorhanden
                        If InStr(LStr_UeberweisungsKonto, LLST_Ueberweisungsauftrag(LInt_Index).AUFTRAGGEBER_KONTO) > 0 Then
                            ' The returned order replaces the list entry, so the deletion loop
                            ' below sees it.
                            LLST_Ueberweisungsauftrag(LInt_Index) = Überweisungen_durchführen_HBCI_Einzel(LLST_Ueberweisungsauftrag(LInt_Index), LStr_UeberweisungsKonto)
                        End If
                    End If
                Next
            Else
                'sepa sammelueberweisung
                HBCI_Ueberweisung_SEPASammel(LLST_Ueberweisungsauftrag)
            End If
            LStr_Usage = TxtBelegDurchfuehrung.Text
            LStr_Valuta = Format(DTPicker2.Value, "dd.MM")
            Dim LDae_OPTermin As Date = DtpOPTermin.Value
            Dim LBoo_OPTermin As Boolean = False
            Überweisungen_buchen(LStr_Usage, LStr_Valuta, LvProtokoll, LDae_OPTermin, LBoo_OPTermin)
            Dim LInt_Ret As Integer = MsgBox("Sollen die gebuchten Überweisungen gelöscht werden ?", MsgBoxStyle.YesNo, "Überweisungen")
            If LInt_Ret = vbYes Then
                If LLST_Ueberweisungsauftrag.Count > 0 Then
                    For LInt_Index = 0 To LLST_Ueberweisungsauftrag.Count - 1
                        ' Deletion checks only the due date, not AUSFUEHREN_HBCI or the account
                        ' match, so every due order in the list is removed.
                        If LLST_Ueberweisungsauftrag(LInt_Index).TERMIN_DATUM <= Now Then
                            Überweisungen_löschen(LLST_Ueberweisungsauftrag(LInt_Index), True)
                        End If
                    Next
                End If
            End If
        Else
            Beleg_Angabe_fehlt()
        End If
    End Sub

    Function Überweisungen_durchführen_HBCI_Einzel(Ueberweisung As FIMANUeberweisung, LStr_UeberweisungsKonto As String) As FIMANUeberweisung
        MBoo_Berechnung_läuft = True
        Dim LStr_HBCI_Konto As String = ""
        Try
            LbDurchgefuehrteUeberweisungen.Visible = True
            ' Drops the first five characters of BANKMETHODE. "ABCDE12345" gives "12345".
            LStr_HBCI_Konto = Trim(Helper.RightS(Ueberweisung.BANKMETHODE, Len(Ueberweisung.BANKMETHODE) - 5))

            Call OKON()
            If LStr_HBCI_Konto = Trim(cboKontoAusfuehren.Text) Then
                If Ueberweisung.AUSFUEHREN_HBCI Then
                    If InStr(LStr_UeberweisungsKonto, Ueberweisung.AUFTRAGGEBER_KONTO) > 0 Then
                        ' Only EUR orders are executed; others only trigger a message.
                        If LeftS(Ueberweisung.WAEHRUNG, 3) = "EUR" Then
                            If Ueberweisung.AUSFUEHREN_SEPA Then
                                ' Sammelüberweisung darf über HBCI nicht einzeln ausgeführt werden
                                If chkSepaSammelueberweisung.Checked = False Then
                                    Ueberweisung = HBCI_Ueberweisung_SEPA(Ueberweisung)
                                End If
                            Else
                                Ueberweisung = HBCI_Ueberweisung(Ueberweisung)
                            End If
                        Else
                            Agenten_Speak("Falsche Währung", "Die Buchung (" & Ueberweisung.EMPFAENGER_NAME & " " & Ueberweisung.VERWENDUNGSZWECK1 & ") kann nicht durchgeführt werden, weil nur die Währung EUR unterstütz wird.", True, True, 0)
                        End If
                    End If
                End If
            End If
            Call OKOFF()
        Catch ex As Exception
            ' OKOFF runs on both paths, so the OKON state is ended even after an error.
            Call OKOFF()
            Call ReportErr()
            Call UpdateGUI()
        End Try
        ' If no condition matched, the order is returned unchanged.
        MBoo_Berechnung_läuft = False
        Überweisungen_durchführen_HBCI_Einzel = Ueberweisung
    End Function


End Class
End Namespace
