Imports BankingApplicationComponents

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Umlauts and ß, checked when a field loses focus.
    ''' </summary>
    Private Const MCStr_Falsch_Zeichen As String = "äöüßÄÖÜ"
    ''' <summary>
    ''' Umlauts and ß plus punctuation, rejected key by key in the IBAN and BIC fields.
    ''' </summary>
    Private Const MCStr_Falsch_Zeichen_mit_Punkt As String = "äöüßÄÖÜ.:/\?#'+*:;"

    Friend WithEvents txtEmpfaengerKreditInstitut As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpfaengerKontoNr As System.Windows.Forms.TextBox
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtVerw4 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerw2 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerw3 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerw1 As System.Windows.Forms.TextBox
    Friend WithEvents lbProtokollBankverbindungAufbauen As System.Windows.Forms.ListBox
    Friend WithEvents cboSortierung As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDokumentAnsehen As System.Windows.Forms.Button
    Friend WithEvents LvUeberweisungen As System.Windows.Forms.ListView
    Friend WithEvents LvKontoauszug As System.Windows.Forms.ListView
    Friend WithEvents LbBeleg As System.Windows.Forms.ListBox
    Friend WithEvents TxtKontostand As System.Windows.Forms.TextBox
    Friend WithEvents CboDatumslisteKontoauszug As System.Windows.Forms.ComboBox
    Friend WithEvents CbDatumDepotauszug As System.Windows.Forms.ComboBox
    Friend WithEvents TabAdresseDokument As System.Windows.Forms.TabControl
    Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
    Friend WithEvents CbAusgabeArt As System.Windows.Forms.ComboBox
    Friend WithEvents CbObjekt As System.Windows.Forms.ComboBox
    Friend WithEvents CbKostenart As System.Windows.Forms.ComboBox
    Friend WithEvents LblPfad As System.Windows.Forms.Label
    Friend WithEvents CboSteuerrelevanzKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSteuerrelevanz As System.Windows.Forms.CheckBox

    Private Sub txtEmpfaengerBIC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmpfaengerBIC.TextChanged
        Try
            Dim BLZ As New FIMANBankleitzahlen
            If (BLZ.FindBIC(txtEmpfaengerBIC.Text, GSQLServer, GMandant)) Then
                txtEmpfaengerKreditInstitut.Text = BLZ.bzBezeichnung
                ' Writing the found BIC back raises TextChanged again. This settles once the
                ' stored BIC equals the box text, because assigning an unchanged Text raises no
                ' further event.
                txtEmpfaengerBIC.Text = BLZ.bzBIC
            Else
                ' With no match, only the bank name is cleared and the typed BIC stays for further
                ' editing.
                txtEmpfaengerKreditInstitut.Text = ""
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Text6_TextChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub txtIBAN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIBAN.LostFocus
        If txtIBAN.Text.IndexOfAny(MCStr_Falsch_Zeichen.ToCharArray()) >= 0 Then
            txtIBAN.Text = ""
        End If
    End Sub

    Private Sub txtIBAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIBAN.TextChanged
        Ueberweisungs_Modul.IBAN_pruefen(txtIBAN, FormArt.Empfaenger)
    End Sub

    Private Sub cboAuftraggeber_IBAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuftraggeber_IBAN.TextChanged
        Ueberweisungs_Modul.IBAN_pruefen(cboAuftraggeber_IBAN, FormArt.Auftraggeber)
    End Sub

    Private Sub txtEmpfaengerIBAN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpfaengerIBAN.LostFocus
        If txtEmpfaengerIBAN.Text.IndexOfAny(MCStr_Falsch_Zeichen.ToCharArray()) >= 0 Then
            txtEmpfaengerIBAN.Text = ""
        End If
    End Sub

    Private Sub txtEmpfaengerIBAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmpfaengerIBAN.TextChanged
        Ueberweisungs_Modul.IBAN_pruefen(txtEmpfaengerIBAN, FormArt.Auftraggeber)
    End Sub

    Private Sub txtEmpfaengerIBAN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaengerIBAN.KeyPress
        ' Any key listed in MCStr_Falsch_Zeichen_mit_Punkt (umlauts, ß and punctuation such as . :
        ' / \ ? # ' + * ;) is replaced by Chr(0) before it reaches the box.
        If InStr(MCStr_Falsch_Zeichen_mit_Punkt, CStr(e.KeyChar)) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtEmpfaengerBIC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmpfaengerBIC.KeyPress
        If InStr(MCStr_Falsch_Zeichen_mit_Punkt, CStr(e.KeyChar)) > 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtEmpfaengerKontoNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpfaengerKontoNr.LostFocus
        If txtEmpfaengerKontoNr.Text.IndexOfAny(MCStr_Falsch_Zeichen.ToCharArray()) >= 0 Then
            txtEmpfaengerKontoNr.Text = ""
        End If
    End Sub

    Private Sub txtEmpfaengerKreditInstitut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpfaengerKreditInstitut.LostFocus
        If InStr(MCStr_Falsch_Zeichen, txtEmpfaengerKreditInstitut.Text) > 0 Then
            txtEmpfaengerKreditInstitut.Text = ""
        End If
    End Sub

    Private Sub txtVerw1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerw1.LostFocus
        If InStr(MCStr_Falsch_Zeichen, txtVerw1.Text) > 0 Then
            txtVerw1.Text = ""
        End If
    End Sub

    Private Sub txtVerw2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerw2.LostFocus
        If InStr(MCStr_Falsch_Zeichen, txtVerw2.Text) > 0 Then
            txtVerw2.Text = ""
        End If
    End Sub

    Private Sub txtVerw3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerw3.LostFocus
        If InStr(MCStr_Falsch_Zeichen, txtVerw3.Text) > 0 Then
            txtVerw3.Text = ""
        End If
    End Sub
    Private Sub cboSortierung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortierung.SelectedIndexChanged
        ' These indices follow the item order in SortierungenAuflisten, so reordering or inserting
        ' an item there changes which column is sorted. With no selection (-1), no case matches
        ' and the list stays as it is.
        Select Case cboSortierung.SelectedIndex
            Case 0 : Ueberweisungen_List("AUFTRAGGEBER_BANK")
            Case 1 : Ueberweisungen_List("EMPFAENGER_NAME")
            Case 2 : Ueberweisungen_List("VERWENDUNGSZWECK1")
            Case 3 : Ueberweisungen_List("TERMIN_DATUM")
            Case 4 : Ueberweisungen_List("BETRAG")
        End Select
    End Sub

    ''' <summary>
    ''' Order must stay in step with the Select Case in cboSortierung_SelectedIndexChanged.
    ''' </summary>
    Sub SortierungenAuflisten()
        cboSortierung.Items.Clear()
        cboSortierung.Items.Add("Auftraggeber Bank")
        cboSortierung.Items.Add("Empfänger-Name")
        cboSortierung.Items.Add("Verwendungszweck-Text1")
        cboSortierung.Items.Add("Termin")
        cboSortierung.Items.Add("Betrag")
    End Sub
    Private Sub BtnDokumentAnsehen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDokumentAnsehen.Click
        ' The button's Tag holds the document number, which is converted to an integer here.
        Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehen.Tag), 6)
    End Sub

    Private Sub LvUeberweisungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvUeberweisungen.Click
        Ueberweisungen_Click()
    End Sub

    Private Sub LwAusstehendeUeberweisungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LwAusstehendeUeberweisungen.Click
        LwAusstehendeUeberweisungen_Click()
    End Sub

    Private Sub txtVerw4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVerw4.LostFocus
        If InStr(MCStr_Falsch_Zeichen, txtVerw4.Text) > 0 Then
            txtVerw4.Text = ""
        End If
    End Sub
    Private Sub LvKontoauszug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvKontoauszug.Click

        Beleg_anzeigen()

    End Sub

    Private Sub Beleg_anzeigen()
        Dim tagnummer As Integer
        Dim verwendungszweck As String
        Dim aBanking As FIMANBankingKontoauszug

        LbBeleg.Items.Clear()
        ' A tag number of 0 or less means nothing usable is selected, and the voucher box is
        ' hidden.
        tagnummer = Get_Tag(LvKontoauszug)

        If tagnummer > 0 Then
            aBanking = New FIMANBankingKontoauszug
            If (aBanking.Read(tagnummer, GSQLServer, GMandant)) Then


                verwendungszweck = ""

                ' Blank text lines are skipped so the box shows only filled fields. Value date,
                ' entry date and currency below are always added.
                If (Trim(aBanking.BusinessTransactionText) <> "") Then LbBeleg.Items.Add(aBanking.BusinessTransactionText)
                If (Trim(aBanking.UeberweisungsName) <> "") Then LbBeleg.Items.Add(aBanking.UeberweisungsName)
                If (Trim(aBanking.VerwendungsZweck0) <> "") Then LbBeleg.Items.Add(aBanking.VerwendungsZweck0)

                If (Trim(aBanking.Verwendungszweck1) <> "") Then LbBeleg.Items.Add(aBanking.Verwendungszweck1)
                If (Trim(aBanking.Verwendungszweck2) <> "") Then LbBeleg.Items.Add(aBanking.Verwendungszweck2)
                If (Trim(aBanking.Verwendungszweck3) <> "") Then LbBeleg.Items.Add(aBanking.Verwendungszweck3)
                If (Trim(aBanking.Verwendungszweck4) <> "") Then LbBeleg.Items.Add(aBanking.Verwendungszweck4)
                If (Trim(aBanking.VerwendungsZweck5) <> "") Then LbBeleg.Items.Add(aBanking.VerwendungsZweck5)


                ' The account line appears only when an account number is present; the bank code
                ' is shown alongside it without its own check.
                If (Trim(aBanking.AccountNumber) <> "") Then LbBeleg.Items.Add("Konto:" & aBanking.AccountNumber & " BLZ:" & aBanking.Bankcode)
                ' Dates are shown as dd.MM.yyyy.
                LbBeleg.Items.Add("Wertstellung:" & Format(aBanking.ValidityDate, "dd.MM.yyyy"))
                LbBeleg.Items.Add("Datum:" & Format(aBanking.EntryDate, "dd.MM.yyyy"))
                LbBeleg.Items.Add(aBanking.CurrencyCode)

                LbBeleg.Visible = True
            Else
                LbBeleg.Visible = False
            End If

        Else
            LbBeleg.Visible = False
        End If

    End Sub

    Private Sub BtnLetztenKontoauszugAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLetztenKontoauszugAnzeigen.Click
        Dim tagnummer As Integer
        Dim aAuszug As FIMANHbciAuszug
        '...Kontoauszug anzeigen:
        tagnummer = Get_Tag(CboDatumslisteKontoauszug)

        If tagnummer > 0 Then
            aAuszug = New FIMANHbciAuszug
            ' When the read fails, the box keeps whatever statement it showed before.
            If (aAuszug.ReadNR(tagnummer, GSQLServer, GMandant)) Then
                TxtKontoauszug.Text = aAuszug.Inhalt
            End If
        End If
    End Sub
    Private Sub CboDatumslisteKontoauszug_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDatumslisteKontoauszug.SelectedIndexChanged
        Dim tagnummer As Integer
        Dim aAuszug As FIMANHbciAuszug
        '...Kontoauszug anzeigen:
        tagnummer = Get_Tag(CboDatumslisteKontoauszug)

        If tagnummer > 0 Then
            aAuszug = New FIMANHbciAuszug
            If (aAuszug.ReadNR(tagnummer, GSQLServer, GMandant)) Then
                TxtKontoauszug.Text = aAuszug.Inhalt
            Else
                Call Info_Zeile("Warnung", "Der Kontoauszug konnte nicht dargestellt werden.", "", False)
            End If
            Call Info_Zeile("Info", "Der Kontoauszug wurde dargestellt", "", False)

            ' The balance is looked up by the date shown in the list, not by the selected
            ' statement's tag number.
            Dim AuszugAmDatum As Date = ConvertToDate(CboDatumslisteKontoauszug.Text)
            Dim bAuszug As New FIMANHbciAuszug

            If (bAuszug.ReadDatum(2, AuszugAmDatum, GSQLServer, GMandant)) Then
                TxtKontostand.Text = bAuszug.Inhalt
            Else
                Call Info_Zeile("Warnung", "Der Kontostand konnte nicht dargestellt werden.", "", False)
            End If
            Call Info_Zeile("Info", "Der Kontostand wurde dargestellt", "", False)
        End If


    End Sub

    Private Sub CbDatumDepotauszug_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbDatumDepotauszug.SelectedIndexChanged
        Dim tagnummer As Integer
        Dim aAuszug As FIMANHbciAuszug
        '...Depotauszug anzeigen:
        tagnummer = Get_Tag(CbDatumDepotauszug)

        If tagnummer > 0 Then
            aAuszug = New FIMANHbciAuszug
            ' When the read fails, the box keeps the previously shown securities statement.
            If (aAuszug.ReadNR(tagnummer, GSQLServer, GMandant)) Then
                txtDepotauszug.Text = aAuszug.Inhalt
            End If
        End If
    End Sub

    Private Sub BtnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLink.Click
        Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)
    End Sub

    Private Sub BtnDokumentSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDokumentSave.Click
        Dim titel As String
        Dim beschreibung As String
        Dim link As String
        Dim tagnummer As Integer

        Try
            titel = TxtTitel.Text
            beschreibung = TxtBeschreibung.Text
            link = TxtLink.Text

            ' The document is linked to the transfer currently selected in LvUeberweisungen.
            tagnummer = Get_Tag(LvUeberweisungen)

            'Namen und Beschreibung in die Datenbank übertragen
            'also automatisch in der Dokumentenliste speichern:

            ' The input fields are cleared only after a successful save. If it fails, the title,
            ' description and link stay in place for another attempt.
            If Dokumente_speichern(eQuelle.Ueberweisung, tagnummer, titel, beschreibung, link) Then
                FIMANDokumente.Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_Formular:BtnDokumentSave_Click", ex, ex.Message, True, True, False)
        End Try
        ' Runs after the Try block, so the panel closes whether or not the save worked.
        TabAdresseDokument.Visible = False
    End Sub

    Private Sub BtnDokumentHinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDokumentHinzufuegen.Click
        ' Toggles the document panel. BringToFront keeps it above the controls it overlaps.
        If TabAdresseDokument.Visible = False Then
            TabAdresseDokument.Visible = True
            TabAdresseDokument.BringToFront()
        Else
            TabAdresseDokument.Visible = False
        End If
    End Sub

    Private Sub CbKostenart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbKostenart.SelectedIndexChanged
        Call Kostenarten_Objekt_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)
    End Sub

    Private Sub txtEmpfaengerIBAN_KeyUp(sender As Object, e As KeyEventArgs) Handles txtEmpfaengerIBAN.KeyUp
        ' IBANs are often pasted in groups of four; spaces are dropped so the lookup sees one
        ' continuous string.
        txtEmpfaengerIBAN.Text = txtEmpfaengerIBAN.Text.Replace(" ", "")
    End Sub

    Private Sub txtEmpfaengerBIC_KeyUp(sender As Object, e As KeyEventArgs) Handles txtEmpfaengerBIC.KeyUp
        txtEmpfaengerBIC.Text = txtEmpfaengerBIC.Text.Replace(" ", "")
    End Sub

    Private Sub txtBetrag_TextChanged(sender As Object, e As EventArgs) Handles txtBetrag.TextChanged
        ' Turns a typed dot into the decimal comma, e.g. "12.50" becomes "12,50". The assignment
        ' raises TextChanged once more, finds no dot and stops.
        txtBetrag.Text = txtBetrag.Text.Replace(".", ",")
    End Sub

    Private Sub BtnDepotauszugAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDepotauszugAnzeigen.Click
        Dim tagnummer As Integer
        Dim aAuszug As FIMANHbciAuszug
        '...Depotauszug anzeigen:
        tagnummer = Get_Tag(CbDatumDepotauszug)

        If tagnummer > 0 Then
            aAuszug = New FIMANHbciAuszug
            ' Same lookup as CbDatumDepotauszug_SelectedIndexChanged: reads by the tag number of
            ' the selected date.
            If (aAuszug.ReadNR(tagnummer, GSQLServer, GMandant)) Then
                txtDepotauszug.Text = aAuszug.Inhalt
            End If
        End If
    End Sub

    Private Sub txtBetrag_MouseClick(sender As Object, e As MouseEventArgs) Handles txtBetrag.MouseClick
    End Sub

    Private Sub txtBetrag_MouseUp(sender As Object, e As MouseEventArgs) Handles txtBetrag.MouseUp
    End Sub

    Private Sub lbProtokollBankverbindungAufbauen_Click(sender As Object, e As EventArgs) Handles lbProtokollBankverbindungAufbauen.Click
        Dim strHelpMessage As String
        ' ListBox.Text is the text of the selected line, so the tooltip repeats that log entry. It
        ' is empty when nothing is selected.
        strHelpMessage = lbProtokollBankverbindungAufbauen.Text
        ToolTip1.Show(strHelpMessage, lbProtokollBankverbindungAufbauen)
    End Sub

    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        Call SteuerrelevanzAktivieren(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
    End Sub

    Private Sub txtBetrag_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBetrag.KeyUp
        ' Repeats the TextChanged replacement on every key release, so a dot never stays in the
        ' amount.
        txtBetrag.Text = txtBetrag.Text.Replace(".", ",")
    End Sub

    ''' <summary>
    ''' Values count from 0 in declaration order, so inserting a member shifts every value after it.
    ''' </summary>
    Public Enum Formular
        Uebersicht          'Übersicht
        Ueberweisungsauftrag
        DTA
        Kontoauszug
        AnAbmelden
        UeberweisungenAusfuehren
        LetzterAuszug
        Datenbank
        Depotauszug
        AssistentAufrufen
    End Enum
End Class

#Region "Sparkasse"
''' <summary>
''' Wraps a BACContact so it can be placed directly in list controls, which display ToString.
''' </summary>
Public Class Contact
    Public m_aBACContact As BACContact
    Public Sub New(ByVal aBACContact As BACContact)
        m_aBACContact = aBACContact
    End Sub

    Public ReadOnly Property BACContact() As BACContact
        Get
            Return m_aBACContact
        End Get
    End Property

    Public Overrides Function ToString() As String
        Dim aString As String
        aString = m_aBACContact.Fields("Contact")
        ' Falls back to "<BankCode> <UserID>" when the "Contact" field is missing or empty, so a
        ' list entry is never blank.
        If aString Is Nothing OrElse aString.Length = 0 Then
            aString = m_aBACContact.BankCode.ToString & " " & m_aBACContact.UserID.ToString
        End If
        Return aString
    End Function
End Class
#End Region
