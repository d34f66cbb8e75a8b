' Lists stored transfers with colours and due totals, fills recipient fields from an intermediate
' store or a bank code lookup, saves edited transfers, and drives an HBCI online banking session.
' Ueberweisungen_List reads the transfers through FIMANUeberweisung and rebuilds both list views;
' Ueberweisung_aendern2 saves an edit and calls it again with the sort order kept in
' MStr_Sortierung. The banking side shares the BAC object: cmdBeginDialog_Click calls Form_Reload
' to set BAC.Contact and then opens BAC.Dialog, Online_Aktualisiseren runs business transactions
' inside that dialog, and Abmelden ends and releases it. Bank answers and skipped transactions go
' through Protokoll_ergaenzen into three log lists and the log file. The enabled state of the
' dialog buttons and of the bank and account combos follows whether BAC.Dialog is open.
Imports System.Drawing.Color


Imports FIMANFassade.FIMANGlobalsClass
Imports CalendarLibrary.CalendarLibraryClass
Imports HBCINet
Imports HBCINet.Protocol
Imports BankingApplicationComponents

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across instances. It is set by Dialog_OnStateChange and not reset there.
    ''' </summary>
    Public Shared DialogHasBeenAborted As Boolean

    ''' <summary>
    ''' Rebuilds both list views from the store and recomputes the three due totals. Errors are
    ''' shown, not thrown.
    ''' </summary>
    Public Sub Ueberweisungen_List(LStr_Sortierung As String)
        ' The three totals and the flag strings are locals, so each call starts the sums at zero,
        ' and the flag strings are set again for every row before they are used.
        Dim LDou_Schonueberweisung As Double
        Dim LDou_ueberweisungDiesenMonat As Double
        Dim LDou_ueberweisungDiesesJahr As Double
        '------------------------------------------------------------------------------------------------------------------------
        Dim LStr_BuchenGemerkt As String = ""
        Dim LStr_DtaAusfuehrenGemerkt As String = ""
        Dim LStr_HbciAusfuehren As String = ""
        Dim LStr_OnlineBankingAusfuehren As String = ""
        Dim LInt_Loop As Integer
        Dim LStr_Verwendungszweck As String = ""
        '------------------------------------------------------------------------------------------------------------------------
        Try
            Info_Zeile("INFO", "Die Überweisungen werden aufgelistet ...", "", False)

            ' Both views are emptied before the read, so if the read throws, the Catch leaves them
            ' empty rather than showing stale rows.
            LvUeberweisungen.Items.Clear()
            LvAusstehendeUeberweisungen.Items.Clear()
            '------------------------------------------------------------------------------------------------------------------------
            Dim LLis_Ueberweisungen As New List(Of FIMANUeberweisung)

            ' Kept so that reloading after an edit keeps the same sort order.
            MStr_Sortierung = LStr_Sortierung

            ' The loop adds rows in the order EinzelListe returns them; the sort string itself is
            ' only passed on.
            LLis_Ueberweisungen = FIMANUeberweisung.EinzelListe(GSQLServer, GMandant, LStr_Sortierung)
            '------------------------------------------------------------------------------------------------------------------------
            If LLis_Ueberweisungen.Count > 0 Then
                ' Every row is listed, complete or not; completeness only decides its colour and
                ' the "fällig heute" total.
                For LInt_Loop = 0 To LLis_Ueberweisungen.Count - 1
                    ' Starts true, and any of the nine checks below can clear it; a row with
                    ' amount 250 and an empty VERWENDUNGSZWECK1 ends up false and is drawn red,
                    ' even though every account field is filled.
                    Dim isMatching As Boolean = True

                    If LLis_Ueberweisungen(LInt_Loop).Konto_Soll_Erstellung = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).Konto_Haben_Erstellung = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_BANK = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_BIC = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).BANKMETHODE = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).BETRAG = 0 Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_BANK = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK1 = "" Then isMatching = False
                    If LLis_Ueberweisungen(LInt_Loop).WAEHRUNG = "" Then isMatching = False

                    ' Each of the four flags becomes "X" when set and an empty string otherwise,
                    ' which fills the first four columns.
                    If LLis_Ueberweisungen(LInt_Loop).BUCHEN = True Then
                        LStr_BuchenGemerkt = "X"
                    Else
                        LStr_BuchenGemerkt = ""
                    End If

                    If LLis_Ueberweisungen(LInt_Loop).AUSFUEHREN_DTA = True Then
                        LStr_DtaAusfuehrenGemerkt = "X"
                    Else
                        LStr_DtaAusfuehrenGemerkt = ""
                    End If

                    If LLis_Ueberweisungen(LInt_Loop).AUSFUEHREN_HBCI = True Then
                        LStr_HbciAusfuehren = "X"
                    Else
                        LStr_HbciAusfuehren = ""
                    End If

                    If LLis_Ueberweisungen(LInt_Loop).AUSFUEHREN_PIN = True Then
                        LStr_OnlineBankingAusfuehren = "X"
                    Else
                        LStr_OnlineBankingAusfuehren = ""
                    End If

                    '------------------------------------------------------------------------------------------------------------------------

                    If Month(LLis_Ueberweisungen(LInt_Loop).TERMIN_DATUM) = Month(Now()) And Year(LLis_Ueberweisungen(LInt_Loop).TERMIN_DATUM) = Year(Now()) Then
                        ' Counts only rows dated in the current month of the current year,
                        ' complete or not; comparing the year as well keeps March of last year out
                        ' of this March's total.
                        LDou_ueberweisungDiesenMonat += LLis_Ueberweisungen(LInt_Loop).BETRAG
                    End If

                    ' The year total takes every row dated in the current year, past months and
                    ' incomplete rows included: with today 10 March, a complete 100 due 5 March
                    ' and an incomplete 40 due 20 December give today 100, month 100 and year 140.
                    If Year(LLis_Ueberweisungen(LInt_Loop).TERMIN_DATUM) = Year(Now()) Then
                        LDou_ueberweisungDiesesJahr += LLis_Ueberweisungen(LInt_Loop).BETRAG
                    End If
                    '------------------------------------------------------------------------------------------------------------------------
                    Select Case MInt_Ueberweisungen_darstellen
                        ' The display mode decides how many of the four purpose lines appear: mode
                        ' 0 joins all four, mode 1 only the first two.
                        Case 0
                            ' The purpose lines are joined with line breaks into a single column.
                            LStr_Verwendungszweck = LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK1 & Environment.NewLine & LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK2 & Environment.NewLine & LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK3 & Environment.NewLine & LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK4
                        Case 1
                            ' The line break is added even when VERWENDUNGSZWECK2 is empty, so the
                            ' cell then ends with an empty second line.
                            LStr_Verwendungszweck = LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK1 & Environment.NewLine & LLis_Ueberweisungen(LInt_Loop).VERWENDUNGSZWECK2
                    End Select
                    '------------------------------------------------------------------------------------------------------------------------
                    Dim item As New ListViewItem(LStr_BuchenGemerkt)
                    ' The column order is fixed: the flags Buchen, DTA, HBCI and PIN, then
                    ' recipient, purpose, amount, date, ordering bank, four account columns, and
                    ' Jo_ID as the fourteenth column at index 13.
                    item.SubItems.Add(LStr_DtaAusfuehrenGemerkt)
                    item.SubItems.Add(LStr_HbciAusfuehren)
                    item.SubItems.Add(LStr_OnlineBankingAusfuehren)
                    item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_NAME)
                    item.SubItems.Add(LStr_Verwendungszweck)
                    ' Only the displayed amount is formatted; the raw Double still feeds the
                    ' totals.
                    item.SubItems.Add(Zahlformat(LLis_Ueberweisungen(LInt_Loop).BETRAG, ZAHLFORMAT_ART.GANZ, True, False, 2))
                    item.SubItems.Add(Format(LLis_Ueberweisungen(LInt_Loop).TERMIN_DATUM, "dd.MM.yyyy"))
                    item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_BANK)
                    ' Both branches add four columns, so the Jo_ID column stays at the same
                    ' position whether a row shows BLZ and account or BIC and IBAN.
                    If LLis_Ueberweisungen(LInt_Loop).AUSFUEHREN_SEPA = False Then
                        ' Rows without the SEPA flag show BLZ and account number for both sides,
                        ' while SEPA rows show BIC and IBAN in the same four columns, so each of
                        ' those columns holds values of both schemes.
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_BLZ)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_KONTO)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_BLZ)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_KONTO)
                    Else
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_BIC)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).AUFTRAGGEBER_IBAN)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_BIC)
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).EMPFAENGER_IBAN)
                    End If

                    ' A row is red when a required field is empty or the amount is zero. Only
                    ' complete rows due now or earlier turn blue-violet and count towards "fällig
                    ' heute", so that total includes overdue transfers as well as today's.
                    If isMatching Then
                        ' Now() includes the time of day, so a date stored for today at midnight
                        ' already counts as due, while a transfer dated tomorrow keeps the
                        ' standard colour.
                        If LLis_Ueberweisungen(LInt_Loop).TERMIN_DATUM <= Now() Then
                            item.BackColor = BlueViolet
                            LDou_Schonueberweisung += LLis_Ueberweisungen(LInt_Loop).BETRAG
                        Else
                            item.BackColor = Tablet_Backcolor(FormArt.Standard)
                        End If
                    Else
                        ' Red takes precedence over the due check: an incomplete row dated in the
                        ' past is red and adds nothing to the "fällig heute" total.
                        item.BackColor = Red
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    If LLis_Ueberweisungen(LInt_Loop).Jo_ID > 0 Then
                        ' A Jo_ID of zero or below leaves the cell empty instead of showing 0, and
                        ' the column count stays the same for every row.
                        item.SubItems.Add(LLis_Ueberweisungen(LInt_Loop).Jo_ID.ToString)
                    Else
                        item.SubItems.Add("")
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    item.Tag = LLis_Ueberweisungen(LInt_Loop).NR

                    ' The tooltip repeats the booking flag, so it shows "X" for rows marked for
                    ' booking and is empty otherwise.
                    item.ToolTipText = LStr_BuchenGemerkt

                    LvUeberweisungen.Items.Add(item)
                Next
            End If
            '------------------------------------------------------------------------------------------------------------------------
            Dim item3 As New ListViewItem("fällig heute")
            ' The three summary rows are added in the order today, month, year, also when no
            ' transfers were returned, in which case each shows a zero amount.
            item3.SubItems.Add(Zahlformat(LDou_Schonueberweisung, ZAHLFORMAT_ART.GANZ, True, False, 2))
            item3.ToolTipText = "fällig heute"
            LvAusstehendeUeberweisungen.Items.Add(item3)

            Dim item1 As New ListViewItem("fällig diesen Monat")
            item1.SubItems.Add(Zahlformat(LDou_ueberweisungDiesenMonat, ZAHLFORMAT_ART.GANZ, True, False, 2))
            item1.ToolTipText = "fällig diesen Monat"
            LvAusstehendeUeberweisungen.Items.Add(item1)

            Dim item2 As New ListViewItem("fällig dieses Jahr")
            item2.SubItems.Add(Zahlformat(LDou_ueberweisungDiesesJahr, ZAHLFORMAT_ART.GANZ, True, False, 2))
            item2.ToolTipText = "fällig dieses Jahr"
            LvAusstehendeUeberweisungen.Items.Add(item2)
            '------------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ' An exception midway leaves the rows added so far in the list and no summary rows,
            ' because those are added only after the loop.
            Anzeige("ERROR", "Ueberweisungen_List", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub befehl8_Click(sender As System.Object, e As System.EventArgs) Handles befehl8.Click
        ' Replaces the global connection that later list and save calls use.
        GSQLServer = Draveno_Datenbank_oeffnen(True, True)

        ' The fields are filled from the intermediate store after the database is opened; the name
        ' is built as surname, space, first name, so two empty values still leave a single space
        ' in the field.
        txtEmpfaenger.Text = Auslesen("Draveno_Zwischenspeicher", "nachname", "", 9) & " " & Auslesen("Draveno_Zwischenspeicher", "vorname", "", 9)
        txtEmpfaengerKreditInstitut.Text = Auslesen("Draveno_Zwischenspeicher", "bank", "", 9)
        txtEmpfaengerBLZ.Text = Auslesen("Draveno_Zwischenspeicher", "blz", "", 9)
        txtEmpfaengerKontoNr.Text = Auslesen("Draveno_Zwischenspeicher", "konto", "", 9)

        txtEmpfaengerIBAN.Text = Auslesen("Draveno_Zwischenspeicher", "iban", "", 9)
        txtEmpfaengerBIC.Text = Auslesen("Draveno_Zwischenspeicher", "bic", "", 9)
        txtEmpfaengerKreditInstitut.Text = Auslesen("Draveno_Zwischenspeicher", "bank", "", 9)
        ' The key and the address number are read into locals and end up only on LbLAdresse, not
        ' in any text box.
        Dim LStr_Beleg As String = Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
        Dim LStr_LAdresse As String = Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)

        ' The label shows the key, and its Tag keeps the address number.
        LbLAdresse.Text = LStr_Beleg
        LbLAdresse.Tag = LStr_LAdresse
    End Sub

    Private Sub Command2_Click(sender As System.Object, e As System.EventArgs) Handles Command2.Click
        Try
            '-------------------------------------------
            Using F As New BankLeitZahlen
            ' The lookup dialog gets the boot path and the current global connection before it is
            ' shown modally.
            F.BootVerzeichnis = BootPfad()
            F.Server = GSQLServer
            F.ShowDialog()
            '-------------------------------------------
            If F.BankLeitZahlen_übernommen = True Then
                ' Only BLZ, bank name and BIC are copied, and only when the dialog reports a
                ' taken-over entry; account number and IBAN keep whatever they held, and Using
                ' disposes the dialog after its values are read.
                txtEmpfaengerBLZ.Text = F.Nummer
                txtEmpfaengerKreditInstitut.Text = F.Bankname
                txtEmpfaengerBIC.Text = F.BIC
            End If
            End Using
            '-------------------------------------------
        Catch ex As Exception
            Anzeige("ERROR", "ÜberweisungenFormular:Command2_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command8_Click(sender As Object, e As System.EventArgs) Handles btnKontoSoll.Click
        ' Opens the short chart of accounts modally for the Soll combo; the Haben button below
        ' does the same for its own combo.
        KurzKontenPlan_Modal_aufrufen(True, CboKontoSoll_Erstellung)
    End Sub

    Private Sub roCommand2_Click(sender As Object, e As System.EventArgs) Handles btnKontoHaben.Click
        KurzKontenPlan_Modal_aufrufen(True, CboKontoHaben_Erstellung)
    End Sub

    Private Sub cmdEndDialog_Click(sender As System.Object, e As System.EventArgs) Handles btnEndDialog.Click
        ' The button only delegates, so Abmelden can also be called without a click.
        Abmelden()
    End Sub

    ''' <summary>
    ''' Ends and releases the open HBCI dialog and logs the bank's answer.
    ''' </summary>
    Public Sub Abmelden()
        '----------------------------------------------------------------------------------------------------------------
        Try

            Dim aMessage As IBACMessage = Nothing

            ' With no open dialog nothing is sent to the bank; the user is only told that no
            ' connection exists, and the button reset below still runs.
            If BAC.Dialog IsNot Nothing Then
                'End the dialog
                aMessage = BAC.Dialog.EndDialog(Nothing)

                ' DirectCast needs the answer from EndDialog to be a BACMessage; any other type
                ' throws, the Catch shows the error, and the buttons below keep their current
                ' state.
                Dim report As HBCINet.Helper.Report = BAC.ReportResult(DirectCast(aMessage, BACMessage))
                '------------------------------------------------------------------------------------------------
                Protokoll_ergaenzen(report.RueckgabeText)
                '------------------------------------------------------------------------------------------------
                BAC.ReleaseDialog()
                '------------------------------------------------------------------------------------------------
            Else
                '------------------------------------------------------------------------------------------------
                Agenten_Speak("HBCI-Abmelden", "Es besteht keine HBCI-Verbindung.", True, False)
                '------------------------------------------------------------------------------------------------
            End If

            ' Buttons return to the logged-out state whether or not a dialog existed.
            btnBeginDialog.Enabled = True
            btnEndDialog.Enabled = False
            ' Online updating is only possible inside an open dialog, so it is switched off
            ' together with ending.
            btnOnlineAktualisieren.Enabled = False

            ' The bank connection and account can only be changed while no dialog is open.
            CbBankverbindung.Enabled = (BAC.Dialog Is Nothing)
            ' These read BAC.Dialog after ReleaseDialog, so they enable the combos only if the
            ' release left no dialog behind.
            CbKontonummer.Enabled = (BAC.Dialog Is Nothing)
            '----------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            Anzeige("ERROR", "cmdEndDialog_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command4_Click(sender As System.Object, e As System.EventArgs) Handles btnOnlineAktualisieren.Click
        Online_Aktualisiseren()
    End Sub

    ''' <summary>
    ''' Runs the enabled HBCI business transactions in the open dialog and writes each result to the
    ''' log.
    ''' </summary>
    Private Sub Online_Aktualisiseren()
        '------------------------------------------------------------------------------------------------------------------------
        Try
            '--------------------------------------------------------------------------------------------------------
            Dim LFrmGv As FIMANHbciGeschaeftsvorfaelle = FIMANHbciGeschaeftsvorfaelle.Parameter_Laden_BankingHBCI(My.Forms.Hauptmenue_MDIForm.NotifyIcon1)
            '--------------------------------------------------------------------------------------------------------
            ChkHBCI_HKKAZ.Checked = LFrmGv.HBCI_HKKAZ
            ' The checkboxes only mirror the loaded settings; the transactions below are chosen
            ' from LFrmGv, not from the boxes, and HKCCM gets its box set but runs no transaction
            ' in this method.
            ChkHBCI_HKCCM.Checked = LFrmGv.HBCI_HKCCM
            ChkHBCI_HKCAN.Checked = LFrmGv.HBCI_HKCAN
            ChkHBCI_HKSAL.Checked = LFrmGv.HBCI_HKSAL
            ChkHBCI_HKWPD.Checked = LFrmGv.HBCI_HKWPD
            '--------------------------------------------------------------------------------------------------------
            btnEndDialog.Enabled = False
            '--------------------------------------------------------------------------------------------------------
            If LFrmGv.HBCI_HKKAZ = True Then
                ' The transactions run one after another in a fixed order: statement, new
                ' turnovers, balance, depot statement, new account turnovers. A disabled one only
                ' logs a line, and an exception in any of them skips the rest as well as the final
                ' account refresh.
                Kontoauszug_aktualisieren()
            Else
                Protokoll_ergaenzen("Der HBCI-Geschäftsvorfall 'Kontoauszug HKKAZ' ist deaktiviert.")
            End If

            If LFrmGv.HBCI_HKCAN = True Then
                Kontoauszug_Neue_Umsaetze_aktualisieren()
            Else
                Protokoll_ergaenzen("Der HBCI-Geschäftsvorfall 'Neue Umsätze HKCAN' ist deaktiviert.")
            End If

            If LFrmGv.HBCI_HKSAL = True Then
                Kontostand_aktualisieren()
            Else
                Protokoll_ergaenzen("Der HBCI-Geschäftsvorfall 'Kontostand HKSAL' ist deaktiviert.")
            End If

            If LFrmGv.HBCI_HKWPD = True Then
                Depotauszug_anzeigen()
            Else
                Protokoll_ergaenzen("Der HBCI-Geschäftsvorfall 'Neue Depotauszug HKWPD' ist deaktiviert.")
            End If

            ' HKKAN has no checkbox on this form; its setting still comes from the loaded
            ' parameters.
            If LFrmGv.HBCI_HKKAN = True Then
                Neue_Kontoumsaetze_holen()
            Else
                Protokoll_ergaenzen("Der HBCI-Geschäftsvorfall 'Neue Kontoumsätze HKKAN' ist deaktiviert.")
            End If
            '--------------------------------------------------------------------------------------------------------

            Combo5_SelectedIndexChanged()
            '--------------------------------------------------------------------------------------------------------
            btnEndDialog.Enabled = True
            '--------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ' Reaching the Catch leaves btnEndDialog disabled, because it is re-enabled only after
            ' all transactions and the account refresh succeed; OKOFF still runs because it is
            ' outside the Try.
            Anzeige("ERROR", "btnOnlineAktualisieren_Click", ex, ex.Message, True, True, False)
        End Try
        '------------------------------------------------------------------------------------------------------------------------
        OKOFF()
        '------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Takes the selected bank connection as the active contact and lists its accounts.
    ''' </summary>
    Public Sub Form_Reload()
        Try
            '------------------------------------------------------------------------------------------
            BAC.LastSelectedContact = CbBankverbindung.SelectedIndex
            '------------------------------------------------------------------------------------------
            Dim aContact As Contact = TryCast(CbBankverbindung.SelectedItem, Contact)
            ' Without a Contact the previous BAC.Contact stays in effect.
            If aContact Is Nothing Then
                ' The selected index has already been stored in BAC.LastSelectedContact, so it is
                ' recorded even when the item is not a Contact.
                Exit Sub
            End If

            BAC.Contact = aContact.BACContact

            ' User ID and bank code come from the contact, while the customer ID box is cleared
            ' rather than filled.
            txtUserID.Text = CType(BAC.Contact, IBACContact3).UserID
            txtBankCode.Text = CType(BAC.Contact, IBACContact3).BankCode
            txtCustomerID.Text = ""

            ' ----- Konten ermitteln -------------------
            Dim aAccount As BACAccount

            ' The account combo is rebuilt from the contact on every call and lists only account
            ' numbers, in the order the contact's Accounts returns them.
            CbKontonummer.Items.Clear()
            Dim AktKontonummer As String
            For Each aAccount In CType(BAC.Contact, IBACContact3).Accounts
                AktKontonummer = aAccount.AccountNumber
                CbKontonummer.Items.Add(AktKontonummer)
            Next

            ' Setting index 0 raises SelectedIndexChanged. With no accounts the handler is called
            ' directly, so it still runs.
            If CbKontonummer.Items.Count > 0 Then
                CbKontonummer.SelectedIndex = 0
            Else
                ' Nothing is passed for sender and e, so the handler must not depend on either
                ' argument in this case.
                cmbAccounts_SelectedIndexChanged(Nothing, Nothing)
            End If
            ' ----- PIN-Länge ermitteln -------------------
            Dim Minlength As String = CType(BAC.Contact, IBACContact3).Fields("MinPinLength")
            Dim MaxLength As String = CType(BAC.Contact, IBACContact3).Fields("MaxPinLength")
            ' A missing maximum PIN length falls back to "99".
            If MaxLength Is Nothing OrElse MaxLength.Length = 0 Then
                MaxLength = "99"
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Überweisungen_Formular_Form_Reload", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens an HBCI banking dialog for the selected contact and logs the bank's answer.
    ''' </summary>
    Private Sub cmdBeginDialog_Click(sender As System.Object, e As System.EventArgs) Handles btnBeginDialog.Click
        Try

            Try
                ' Disabling the button first keeps a second click from starting another dialog
                ' while this one is being opened; the Finally decides its final state.
                btnBeginDialog.Enabled = False

                ' OKON is matched by OKOFF in the Finally, so it is undone on every exit path,
                ' including the early Exit Sub.
                OKON()

                ' Sets BAC.Contact from the selection, which NewDialogUI below uses.
                Form_Reload()
                '-----------------------------------------------------------
                FIMANUeberweisung.GBoo_HBCI_Monitor_anzeigen = sevMonitor.Checked
                '-----------------------------------------------------------
                If sevMonitor.Checked = True Then
                    ' The monitor choice is stored in the shared GBoo_HBCI_Monitor_anzeigen before
                    ' any bank traffic starts.
                    Aufrufen_HBCI_Monitor()
                End If
                '-------------------------------------------------------------------
                Refresh()
                '-----------------------------------------------------------------------------------------------
                BAC.GetBanking()
                '-----------------------------------------------------------------------------------------------
                Dim aMessage As BACMessage = Nothing

                ' GetBanking has already run when the dialog is created for the contact
                ' Form_Reload selected; if no dialog results, the method leaves, and the Finally
                ' enables the begin button and both combos again.
                BAC.NewDialogUI(BAC.Contact)

                ' Exit Sub here still passes through Finally.
                If BAC.Dialog Is Nothing Then Exit Sub

                ' An unknown version leaves the dialog's own default in place.
                If BAC.HBCIVersion <> 0 Then
                    BAC.Dialog.HBCIVersion = BAC.HBCIVersion
                End If

                ' Version and language are set on the dialog before BeginDialog sends the opening
                ' message.
                BAC.Dialog.Language = BAC.Language
                '------------------------------------------------------------------------------------------------------------------------
                aMessage = TryCast(BAC.Dialog.BeginDialog(BACDialogTypes.bacDialogStandard, BAC.CustomerID, Nothing), BACMessage)

                ' TryCast yields Nothing when the answer is not a BACMessage, and that Nothing is
                ' passed to ReportResult as it is.
                Dim report As HBCINet.Helper.Report = BAC.ReportResult(aMessage)
                '-------------------------------------------------------------------------------------------------------------------------
                Protokoll_ergaenzen(report.RueckgabeText)
                '-------------------------------------------------------------------------------------------------------------------------
                If BAC.Dialog IsNot Nothing And BAC.Dialog.HBCIResultCode >= 9000 Then
                    ' A result code of 9000 or above releases the dialog at once, so the button
                    ' states below and in the Finally treat the session as not opened.
                    BAC.ReleaseDialog()
                End If

                ' This value is overwritten in the Finally, which enables the button again
                ' whenever BAC.Dialog ended up Nothing.
                btnBeginDialog.Enabled = False
                btnEndDialog.Enabled = (BAC.Dialog IsNot Nothing)
                btnOnlineAktualisieren.Enabled = (BAC.Dialog IsNot Nothing)

                Info_Zeile("INFO", "Freigabe des Zugangs", "", False)
                '--------------------------------------------------------------------------------------------------------------------------
            Catch ex As Exception
                ' The error is shown here, and the Finally then sets buttons and combos from
                ' whatever dialog state remains.
                Anzeige("ERROR", "cmdBeginDialog", ex, ex.Message, True, True, False)
            End Try
        Finally
            ' Whatever the outcome, the contact and account selection stays locked while a dialog
            ' is open.
            CbBankverbindung.Enabled = (BAC.Dialog Is Nothing)
            CbKontonummer.Enabled = (BAC.Dialog Is Nothing)


            btnBeginDialog.Enabled = (BAC.Dialog Is Nothing)

            UpdateGUI()

            OKOFF()
        End Try
    End Sub

    ''' <summary>
    ''' LStr_Text must not be Nothing. Every piece is appended to all three log lists.
    ''' </summary>
    Public Sub Protokoll_ergaenzen(LStr_Text As String)
        '------------------------------------------------------------------------------------
        Dim LStr_Array As String() = LStr_Text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        '------------------------------------------------------------------------------------
        If LStr_Array.Length > 0 Then
            ' Splitting on CRLF and LF puts each line of a multi-line bank answer into its own
            ' entry: "A" CRLF "B" LF "C" gives three entries and no stray carriage return, because
            ' CRLF is matched as one separator; an empty text still gives one empty entry.
            For Each Element As String In LStr_Array
                LbDurchgefuehrteUeberweisungen.Items.Add(Element)
                ' Selecting the last item scrolls each log list to the newest line.
                LbDurchgefuehrteUeberweisungen.SelectedIndex = LbDurchgefuehrteUeberweisungen.Items.Count - 1
                ' Each entry goes into all three lists, so they stay identical in content and
                ' order.
                lbProtokoll.Items.Add(Element)
                lbProtokoll.SelectedIndex = lbProtokoll.Items.Count - 1
                lbProtokollBankverbindungAufbauen.Items.Add(Element)
                lbProtokollBankverbindungAufbauen.SelectedIndex = lbProtokollBankverbindungAufbauen.Items.Count - 1
            Next
        Else
            LbDurchgefuehrteUeberweisungen.Items.Add(LStr_Text)
            LbDurchgefuehrteUeberweisungen.SelectedIndex = LbDurchgefuehrteUeberweisungen.Items.Count - 1
            lbProtokoll.Items.Add(LStr_Text)
            lbProtokoll.SelectedIndex = lbProtokoll.Items.Count - 1
            lbProtokollBankverbindungAufbauen.Items.Add(LStr_Text)
            lbProtokollBankverbindungAufbauen.SelectedIndex = lbProtokollBankverbindungAufbauen.Items.Count - 1
        End If

        ' Written to the log file once as a whole, not per line.
        WriteErrorLog("INFO", "OnlineBanking_Protokoll_anzeigen", LStr_Text)
    End Sub

    ''' <summary>
    ''' Records an abort of the banking dialog in the shared flag.
    ''' </summary>
    Public Sub Dialog_OnStateChange(nNewState As Integer)
        ' 32 = Abbruch
        Try
            ' 32 is the abort state, per the comment above; the flag stays set afterwards.
            If nNewState = 32 Then
                Überweisungen_Formular.DialogHasBeenAborted = True
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Dialog_OnStateChange", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command3_Click(sender As System.Object, e As System.EventArgs) Handles btnNeuerKontakt.Click
        mnuNeuerKontakt_Click()
    End Sub

    ''' <summary>
    ''' Starts the library's wizard for setting up a new bank contact.
    ''' </summary>
    Private Sub mnuNeuerKontakt_Click()
        Try
            ' The wizard is reached through BAC.Banking cast to IBACBanking4; a Banking object of
            ' another type makes the cast throw, and the error is shown instead.
            Dim aCustomer As IBACCustomer = CType(BAC.Banking, IBACBanking4).RunNewContactWizard()
        Catch ex As Exception
            Anzeige("ERROR", "mnuNeuerKontakt_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboZiel with the account numbers whose bank matches the text of cboQuelle.
    ''' </summary>
    Public Sub KontoNummern_auflisten(cboQuelle As ComboBox, cboZiel As ComboBox)
        ' Reloads the chart of accounts for the current booking year on every call.
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)
        '------------------------------------------------------------------------------------------------
        If Not IsNothing(KontoDB) Then
            ' The target combo is cleared only after the chart has loaded; if
            ' KontenplanDatenbank_laden returns Nothing, the combo keeps its previous items.
            cboZiel.Items.Clear()

            ' Scans the whole fixed grid of 10 by 331 entries, indexed as (LInt_Loop2, LInt_Loop).
            For LInt_Loop As Integer = 0 To 9
                For LInt_Loop2 As Integer = 0 To 330
                    ' With an empty source text nothing is added, and cboZiel stays cleared.
                    If Strings.Trim(cboQuelle.Text) <> "" Then
                        ' Only the stored bank name is trimmed, so the combo text must match it
                        ' exactly.
                        If cboQuelle.Text = Strings.Trim(KontoDB(LInt_Loop2, LInt_Loop).Bank) Then
                            ' Every match is added, so a bank with several accounts fills the
                            ' combo with all of them, and an account listed twice in the chart
                            ' appears twice.
                            cboZiel.Items.Add(KontoDB(LInt_Loop2, LInt_Loop).Kontonummer)
                            If cboZiel.Items.Count > 0 Then
                                ' The first account number found stays selected.
                                cboZiel.SelectedIndex = 0
                            End If
                        End If
                    End If

                Next
            Next

            ' cboVerfahren is reset to its first entry on every call, whichever combos were passed
            ' in.
            If cboVerfahren.Items.Count > 0 Then
                cboVerfahren.SelectedIndex = 0
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Both account number combos follow the bank chosen in cboKonto.
    ''' </summary>
    Private Sub Combo5_SelectedIndexChanged() Handles cboKonto.SelectedIndexChanged
        ' Online_Aktualisiseren also calls this directly, without sender or arguments, to refresh
        ' both combos after the bank transactions; each of the two calls reloads the chart of
        ' accounts and resets cboVerfahren.
        KontoNummern_auflisten(cboKonto, cboKontoNummer)
        KontoNummern_auflisten(cboKonto, CbKontoNummer_letzterKontoauszug)
    End Sub

    ''' <summary>
    ''' Lists the stored statement entries of one account and year and sums the Soll and Haben
    ''' columns.
    ''' </summary>
    Public Function Kontoauszug_Laden_Überweisungen(LStr_Kontakt As String, Optional LStr_AuflistJahr As String = "", Optional LInt_Monat_Beginn As Integer = 0, Optional LInt_Monat_Ende As Integer = 0) As Boolean
        '------------------------------------------------------------------------------------------------------------------------
        Kontoauszug_Laden_Überweisungen = False
        '------------------------------------------------------------------------------------------------------------------------
        Dim LStr_Anweisungsdatum As String = ""
        Dim LStr_Valuta As String = ""
        Dim LStr_NameDerVerbuchung As String = ""
        Dim LInt_KontoHaben_Soll_Zeitpunkt As Integer = 0
        Dim LStr_Nummer As String = ""
        Dim LStr_Buchungszeichen As String = ""
        Dim LDou_SumHaben As Double = 0.0
        Dim LDou_SumSoll As Double = 0.0
        Dim LDou_Betrag As Double = 0.0
        Dim LStr_SollBetrag As String = ""
        Dim LStr_HabenBetrag As String = ""
        '------------------------------------------------------------------------------------------------------------------------
        Try
            '
            MBoo_Berechnung_läuft = True

            '----------- Kontoauszug laden ----------------------------------------------------------------------------------------
            LStr_NameDerVerbuchung = ""

            ' MBoo_Berechnung_läuft stays set for the whole load and is cleared on both the normal
            ' path and the error path, so code that checks it sees the load as finished either
            ' way.
            Info_Zeile("INFO", "Der Kontoauszug wird geladen...", "", False)

            LvKontoauszug.Items.Clear()
            LbBeleg.Visible = False
            '------------------------------------------------------------------------------------------------------------------------
            ' sortierte Liste der übergebenen Liste anlegen
            '------------------------------------------------------------------------------------------------------------------------
            Dim LLis_Kontoauszug As New List(Of FIMANBankingKontoauszug)

            ' Filtering by account and year happens here in memory, over the list ReadListe
            ' returns.
            LLis_Kontoauszug = FIMANBankingKontoauszug.ReadListe(GSQLServer, GMandant)
            '------------------------------------------------------------------------------------------------------------------------
            If LLis_Kontoauszug.Count > 0 Then
                ' InStr matches the account number anywhere inside LStr_Kontakt, so an account
                ' "234" also matches a contact text containing "12345"; an empty account number
                ' matches any text, because InStr returns the start position for an empty search
                ' string.
                For Each Element As FIMANBankingKontoauszug In LLis_Kontoauszug
                    '------------------------------------------------
                    If InStr(LStr_Kontakt, Element.KontoNummer) > 0 Then
                        ' Without a year nothing is listed, because an empty LStr_AuflistJahr is
                        ' rejected outright.
                        If Element.ValidityDate.Year = Val(LStr_AuflistJahr) And LStr_AuflistJahr <> "" Then
                            ' The description joins transaction text and name with "; ", and the
                            ' separator is added only when a name is present, so a row that has
                            ' only a name starts with "; ".
                            Dim LStr_Beschreibung As String = ""
                            '------------------------------------------------------------------------------------------
                            If Trim(Element.BusinessTransactionText) <> "" Then LStr_Beschreibung &= Element.BusinessTransactionText
                            If Trim(Element.UeberweisungsName) <> "" Then LStr_Beschreibung &= "; " & Element.UeberweisungsName
                            '-------------------------------------------------------------------------------------------------
                            If Element.Amount > 0 Then
                                ' Positive amounts go to the Soll column and its sum; zero or
                                ' negative amounts go to Haben with the sign flipped, so -25.50 is
                                ' listed as a positive 25.50 under Haben and adds 25.50 to the
                                ' Haben sum, and 0 is listed under Haben as zero.
                                LStr_SollBetrag = Zahlformat(Element.Amount, ZAHLFORMAT_ART.GANZ, False, False, 2)
                                LStr_HabenBetrag = ""
                                LDou_SumSoll = LDou_SumSoll + Element.Amount
                            Else
                                LStr_SollBetrag = ""
                                LStr_HabenBetrag = Zahlformat(Element.Amount * -1, ZAHLFORMAT_ART.GANZ, False, False, 2)
                                LDou_SumHaben = LDou_SumHaben + (Element.Amount * -1)
                            End If
                            '-------------------------------------------------------------------------------------------------
                            Dim item As New ListViewItem(Element.NR.ToString)
                            item.SubItems.Add(Format(Element.ValidityDate, "dd.MM.yyyy"))
                            item.SubItems.Add(Format(Element.EntryDate, "dd.MM.yyyy"))
                            item.SubItems.Add(LStr_Beschreibung)
                            item.SubItems.Add(LStr_SollBetrag)
                            item.SubItems.Add(LStr_HabenBetrag)
                            item.SubItems.Add(Element.CurrencyCode)
                            ' Tag keeps NR as a number, while the item text and the tooltip show
                            ' it as a string.
                            item.Tag = Element.NR
                            item.ToolTipText = Element.NR.ToString

                            LvKontoauszug.Items.Add(item)
                        End If
                    End If
                    '------------------------------------------------
                Next
                '------------------------------------------------------------------------------------------------------------------------
                LblKontoauszugSummeSoll.Text = Zahlformat(LDou_SumSoll, ZAHLFORMAT_ART.GANZ, False, False, 2)
                ' The sum labels are set only when the list is not empty; with no stored entries
                ' they keep the previous totals, and with entries but no match they show zero.
                LblKontoauszugSummeHaben.Text = Zahlformat(LDou_SumHaben, ZAHLFORMAT_ART.GANZ, False, False, 2)
                '------------------------------------------------------------------------------------------------------------------------
            End If
            '------------------------------------------------------------------------------------------------------------------------
            MBoo_Berechnung_läuft = False
            ' True means the load finished, not that any row matched the account and year.
            Kontoauszug_Laden_Überweisungen = True
            '------------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            Anzeige("ERROR", "Kontoauszug_Laden_Überweisungen", ex, ex.Message, True, True, False)
            MBoo_Berechnung_läuft = False
        End Try
    End Function

    ''' <summary>
    ''' Saves the edited transfer, asking for confirmation when the amount exceeds the banking
    ''' safety amount.
    ''' </summary>
    Public Sub Ueberweisung_aendern()
        Try
            ' A value above zero marks edit mode and holds the number of the record being edited;
            ' at zero nothing is saved.
            If MInt_aendern > 0 Then
                Dim LDbl_Betrag As Double = System.Convert.ToDouble(txtBetrag.Text)

                ' An amount equal to the threshold is saved without asking. Above it, the change
                ' is saved only when the check returns 6, and any other answer leaves the record
                ' unchanged.
                If LDbl_Betrag <= FIMANUeberweisung.GDou_BetragSicherheitsabfrageBanking Then
                    ' With a threshold of 1000, an amount of 1000 is saved straight away, while
                    ' 1000.01 goes through the check first.
                    Ueberweisung_aendern2()
                Else
                    Dim LInt_AntwortGelesen As Integer = Eingabepruefung_MaxSumme(LDbl_Betrag)
                    '--------------------------------------------------------------------------------------------------
                    If LInt_AntwortGelesen = 6 Then
                        Ueberweisung_aendern2()
                    End If
                    '--------------------------------------------------------------------------------------------------
                End If
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Ueberweisung_aendern", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Ueberweisung_aendern2()
        Dim LUeberweisung As New FIMANUeberweisung

        ' NR must be set before the form fields are copied in, so EinzelAendern updates the record
        ' being edited.
        LUeberweisung.NR = MInt_aendern
        ' Ueberweisung_uebernehmen returns the record to save, and its result replaces
        ' LUeberweisung.
        LUeberweisung = Ueberweisung_uebernehmen(LUeberweisung)
        ' A failed save shows a message and leaves the form and the list as they are.
        If LUeberweisung.EinzelAendern(GSQLServer, GMandant) = False Then
            Anzeige("Überweisung ändern", "Ueberweisung_aendern", "Die Überweisung kann nicht geändert werden", True, False, False)
        Else
            ' Reloads with the sort order the list last used.
            Ueberweisungen_List(MStr_Sortierung)

            ' Clearing MInt_aendern leaves edit mode, so Ueberweisung_aendern does nothing until
            ' another record is picked. On failure it stays set, so saving can be retried.
            MInt_aendern = 0

            ' Ueberweisung_neu runs only after a successful save, and then focus moves to the
            ' ordering bank combo for the next entry.
            Ueberweisung_neu()

            cboKreditinstitutAuftraggeber.Focus()
        End If
    End Sub

End Class
