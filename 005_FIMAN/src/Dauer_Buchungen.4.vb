' Manages recurring postings and recurring transfers on this form: it saves new templates, deletes
' them, and books whichever due item is selected in LvDauerbuchungen. A template is read back from
' the database under the ID in the list item's tag. Posting runs through journal-line building,
' BUCHEN, follow-up options, document storage and cost distribution, and only then moves the
' template's due date on by its interval. Saving a transfer copies the template, overlays the
' values typed into the transfer fields, saves it as a single transfer and advances the template's
' due date. The form-level fields MInt_aendernDB and MInt_aendernUW hold the ID of the record
' currently being worked on and are shared between deletion and booking.
Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a new recurring transfer from the entry fields. The required fields depend on the
    ''' foreign-transfer checkbox: with it ticked, the recipient IBAN and BIC must be filled in;
    ''' without it, the account number and bank code must be. The recipient name is always required.
    ''' When anything is missing, only a hint is shown and nothing is saved.
    ''' </summary>
    Public Sub DauerUeberweisungen_hinzufuegen()
        Dim LBln_OK As Boolean = True
        If chkAusfuehrenAuslandsueberweisungDB.Checked Then
            If txtEmpfaengerIBANDB.Text = "" Or txtEmpfaengerBICDB.Text = "" Then LBln_OK = False
        Else
            If txtKontoNrEmpfaenger.Text = "" Or txtBLZ.Text = "" Then LBln_OK = False
        End If
        If txtEmpfaengerName.Text = "" Then LBln_OK = False
        If LBln_OK Then
            Try
                ' A fresh object is filled from the form by DauerUeberweisungen_uebernehmen, and
                ' the object it returns replaces this one. DauerHinzufuegen then writes it and
                ' returns the new ID, where 0 means the save failed.
                Dim LFiba_Ueberweisung As New FIMANUeberweisung
                LFiba_Ueberweisung = DauerUeberweisungen_uebernehmen(LFiba_Ueberweisung)
                Dim LInt_ID As Integer = LFiba_Ueberweisung.DauerHinzufuegen(GSQLServer, GMandant)
                If LInt_ID = 0 Then
                    Fehler.Anzeige("Fehler beim Speichern", "UWhinzufuegen", "Die Überweisung kann nicht gesichert werden.", True, False, False)
                Else
                    ' Only after a successful save is the list reloaded and the entry fields
                    ' reset, so after a failure the typed values stay on the form for another
                    ' attempt.
                    DauerUeberweisungen_auflisten()
                    UWDauerbuchungen_Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Dauerbuchungen_UWhinzufuegen", ex, ex.Message, True, True, False)
            End Try
        Else
            Agenten_Speak("fehlende Angaben", "Es fehlen einige Angaben zur Eingabe.", False, True, AgentenSpeakIcons.Info)
        End If
        ' The form is redrawn on every path, including the validation hint and the error paths.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the recurring posting and notifies the chat component. The list is reloaded afterwards
    ''' even when saving was refused or failed.
    ''' </summary>
    Private Sub Dauerbuchungen_hinzufuegen_Click()
        Dauerbuchung_hinzufuegen()
        KI.Chat_Eingabe("dauerbuchen")
        Dauerbuchungen_auflisten()
    End Sub

    Private Sub Image4_Click(sender As Object, e As EventArgs)
        Dauerbuchung_loeschen()
    End Sub

    Private Sub Image5_Click(sender As Object, e As EventArgs)
        Dauerbuchung_Felder_Neu()
    End Sub

    ''' <summary>
    ''' Resets the recurring-posting entry fields to a blank template with a monthly interval and
    ''' today's date as the due date. Setting SelectedIndex to 0 requires the cost-type box to hold
    ''' at least one item, otherwise the ComboBox throws. The spending-type and object boxes are
    ''' then refilled to match that cost type, and focus returns to the subject field for the next
    ''' entry.
    ''' </summary>
    Public Sub Dauerbuchung_Felder_Neu()
        txtDauerbuchungBetreff.Text = ""
        DTPicker1.Value = Now
        CboDauerbuchungSollErstellung.Text = ""
        CboDauerbuchungHabenErstellung.Text = ""
        CboDauerbuchungSollAusgleich.Text = ""
        CboDauerbuchungHabenAusgleich.Text = ""
        txtDauerbuchungBetrag.Text = ""
        txtDauerbuchungBuchungstext1.Text = ""
        txtDauerbuchungBuchungstext2.Text = ""
        txtDauerbuchungBuchungstext3.Text = ""
        rbDauerbuchungMonatlich.Checked = True
        CbKostenartDB.SelectedIndex = 0
        Kostenarten_auflisten(CbKostenartDB, CbAusgabeArtDB, CbObjektDB)
        txtDauerbuchungBetreff.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the recurring posting whose ID is held in MInt_aendernDB after the user confirms.
    ''' MsgBox returns 6 for Yes. If no record is selected, so the ID is 0 or less, the confirmation
    ''' is followed by nothing at all.
    ''' </summary>
    Private Sub Dauerbuchung_loeschen()
        Dim LMsg As Integer = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        If LMsg = 6 Then    'Ja
            If MInt_aendernDB > 0 Then
                Try
                    ' Only the number is set on the object, because Delete identifies the row by
                    ' it. A return of False is reported, and so is a thrown exception.
                    Dim LFiba_Dauerbuchung As New FIMANDauerbuchung
                    LFiba_Dauerbuchung.NR = MInt_aendernDB
                    If Not LFiba_Dauerbuchung.Delete(GSQLServer, GMandant) Then
                        Fehler.Anzeige("ERROR", "Dauerbuchungen_loeschen", "Der Datensatz konnte nicht gelöscht werden", True, True, False)
                    Else
                        KI.Chat_Eingabe("dauerbuchen")
                        ' On success the entry fields are reset. The list is not reloaded here;
                        ' callers that need it must reload it themselves.
                        Dauerbuchung_Felder_Neu()
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Dauerbuchungen_loeschen", ex, ex.Message, True, True, False)
                End Try
            End If
        End If
    End Sub

    Private Sub Dauerbuchung_hinzufuegen()
        ' Empty fields and a non-numeric amount are refused before anything is saved.
        If txtDauerbuchungBetreff.Text = "" Or CboDauerbuchungSollErstellung.Text = "" Or CboDauerbuchungHabenErstellung.Text = "" Or txtDauerbuchungBetrag.Text = "" Then
            Agenten_Speak("Hinzufügen", "Bitte alle Felder ausfüllen", True, False, AgentenSpeakIcons.Info)
            Me.Refresh()
            Exit Sub
        End If
        ' The subject, both creation accounts and the amount were checked above. The two
        ' settlement accounts and the three booking texts may be empty and are stored exactly as
        ' typed.
        Try
            Dim LFiba_Dauerbuchung As New FIMANDauerbuchung
            LFiba_Dauerbuchung.NAME = txtDauerbuchungBetreff.Text
            LFiba_Dauerbuchung.TERMIN = DTPicker1.Value
            ' TERMIN is the next due date chosen in the picker, while DATUM records the moment of
            ' creation.
            LFiba_Dauerbuchung.DATUM = Now
            LFiba_Dauerbuchung.Konto_Soll_Erstellung = CboDauerbuchungSollErstellung.Text
            LFiba_Dauerbuchung.Konto_Haben_Erstellung = CboDauerbuchungHabenErstellung.Text
            LFiba_Dauerbuchung.Konto_Soll_Ausgleich = CboDauerbuchungSollAusgleich.Text
            LFiba_Dauerbuchung.Konto_Haben_Ausgleich = CboDauerbuchungHabenAusgleich.Text
            If Not IsNumeric(txtDauerbuchungBetrag.Text) Then
                Agenten_Speak("Hinzufügen", "Bitte einen gültigen Betrag eingeben", True, False, AgentenSpeakIcons.Info)
                ' Leaving here from inside the Try skips the Me.Refresh at the end, unlike the
                ' other exits.
                Exit Sub
            Else
                LFiba_Dauerbuchung.BETRAG = Convert.ToDouble(txtDauerbuchungBetrag.Text)
            End If
            LFiba_Dauerbuchung.TEXT1 = txtDauerbuchungBuchungstext1.Text
            LFiba_Dauerbuchung.TEXT2 = txtDauerbuchungBuchungstext2.Text
            LFiba_Dauerbuchung.TEXT3 = txtDauerbuchungBuchungstext3.Text
            ' The interval code comes from the form field MInt_Frist, not from a control read
            ' here. FaelligkeitBuchen later turns this value into the step by which the due date
            ' moves forward.
            LFiba_Dauerbuchung.FRIST = MInt_Frist
            LFiba_Dauerbuchung.Waehrung = cboWaehrungNormalBuchung.Text
            LFiba_Dauerbuchung.Adresse_Schluessel = Adresse_Schluessel_Name(txtDauerbuchungAdressenSchluessel)
            ' Cost type and spending type are stored as list positions, not as item IDs, so they
            ' are only meaningful against the same list order. With nothing selected, -1 is
            ' stored.
            LFiba_Dauerbuchung.Kostenart = CbKostenartDB.SelectedIndex
            LFiba_Dauerbuchung.Ausgabeart = CbAusgabeArtDB.SelectedIndex
            LFiba_Dauerbuchung.NurBuchungsjahr = ChkNurBuchungsjahrDauerbuchung.Checked
            LFiba_Dauerbuchung.Steuerrelevanz = ChkSteuerrelevanz.Checked
            LFiba_Dauerbuchung.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text
            ' The object is stored by the ID in its tag. The loop then selects the list entry
            ' whose ItemID matches that ID; if several entries match, the last one stays selected.
            ' Every entry must be a ListBoxItem or the cast throws.
            LFiba_Dauerbuchung.Objekt = Get_Tag(CbObjektDB)
            If CbObjektDB.Items.Count > 0 Then
                For i As Integer = 0 To CbObjektDB.Items.Count - 1
                    Dim item As ObteNix.ListBoxItem = CType(CbObjektDB.Items(i), ObteNix.ListBoxItem)
                    If CInt(item.ItemID) = LFiba_Dauerbuchung.Objekt Then CbObjektDB.SelectedIndex = i
                Next
            End If
            ' Add returns False when the write fails. On success the form is cleared for the next
            ' template and the chat component is told about the change.
            If Not LFiba_Dauerbuchung.Add(GSQLServer, GMandant) Then
                Fehler.Anzeige("Fehler beim Hinzufügen", "Dauerbuchungen_hinzufuegen", "Die Dauerbuchung kann nicht gespeichert werden", True, False, False)
            Else
                Dauerbuchung_Felder_Neu()
                KI.Chat_Eingabe("dauerbuchen")
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Dauerbuchungen_hinzufuegen", ex, ex.Message, True, True, False)
        End Try
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Books the due item selected in LvDauerbuchungen. Nothing is booked once the annual closing
    ''' flag GInt_AbSchluss is 1 or when nothing is selected. The due list is reloaded at the end in
    ''' every case.
    ''' </summary>
    Private Sub FaelligkeitBuchen()

        If GInt_AbSchluss = 1 Then
            MsgBox("Der Jahresabschluß wurde durchgeführt und daher werden keine Buchungen durchgeführt ...")
        ElseIf LvDauerbuchungen.SelectedItems.Count > 0 Then

            ' The tag holds a type digit, then one further character, then the record ID. The
            ' first character chooses the branch below; Val turns a non-numeric first character
            ' into 0. The ID is everything after the first two characters, so for a tag of six
            ' characters the last four are parsed.
            Dim LStr_Daten As String = Get_TagString(LvDauerbuchungen)

            Select Case CInt(Val(LeftS(LStr_Daten, 1)))
                Case 0 ' Dauerbuchungen
                    Try
                        ' A document number is required before anything happens. Exit Try skips
                        ' the rest of this branch, including the due-date update.
                        If TxtBeleg.Text = "" Then
                            Beleg_Angabe_fehlt()
                            Exit Try
                        End If

                        MInt_aendernDB = CInt(RightS(LStr_Daten, Len(LStr_Daten) - 2))
                        Dim LFiba_ZeileFisch As New FIMANDauerbuchung
                        ' The template is read fresh from the database. Its accounts, interval,
                        ' due date and address key drive the booking, while the amount and texts
                        ' come from the open-posting fields on the form.
                        Dim LBln_OK As Boolean = LFiba_ZeileFisch.Read(MInt_aendernDB, GSQLServer, GMandant)
                        If LBln_OK = True Then
                            ' All four accounts of the template must be unlocked for the booking
                            ' year. A single lock refuses the whole booking and leaves the due
                            ' date as it is.
                            If KontoSperre(GStr_BuchungsJahr, LFiba_ZeileFisch.Konto_Soll_Erstellung) = False And KontoSperre(GStr_BuchungsJahr, LFiba_ZeileFisch.Konto_Haben_Erstellung) = False And KontoSperre(GStr_BuchungsJahr, LFiba_ZeileFisch.Konto_Soll_Ausgleich) = False And KontoSperre(GStr_BuchungsJahr, LFiba_ZeileFisch.Konto_Haben_Ausgleich) = False Then
                                Dim LInt_MandantID As Integer = LFiba_ZeileFisch.Adresse_Schluessel
                                Dim LStr_Beleg As String = TxtBeleg.Text
                                Dim LStr_Datum As String = Format(DTPicker2.Value, "dd.MM.yyyy")
                                Dim LDou_Betrag As Double
                                ' A non-numeric amount becomes 0 here rather than raising an
                                ' error, and the check further down then rejects it.
                                If Not IsNumeric(TxtOffeneBuchung_Betrag.Text) Then
                                    LDou_Betrag = 0
                                Else
                                    LDou_Betrag = Convert.ToDouble(TxtOffeneBuchung_Betrag.Text)
                                End If
                                Dim LStr_Text1 As String = Datum_Wandler(TxtOffeneBuchung_Text1.Text)
                                Dim LStr_Text2 As String = Datum_Wandler(TxtOffeneBuchung_Text2.Text)
                                Dim LStr_Text3 As String = Datum_Wandler(TxtOffeneBuchung_Text3.Text)
                                Dim LStr_Waehrung As String = cboWaehrungNormalBuchung.Text
                                ' The account number is padded with spaces and cut to exactly 15
                                ' characters to form the search key; a longer number is truncated.
                                ' Kontopruefen reports in the globals GInt_Konto_Suche_Zeile and
                                ' GInt_Konto_Suche_Klasse where the account was found. These are
                                ' copied right after each call, before the next call can change
                                ' them.
                                Dim LStr_Suchbegriff_Soll As String = LeftS(LFiba_ZeileFisch.Konto_Soll_Erstellung + Space(55), 15)
                                Dim LBln_Erfolg As Boolean = Kontopruefen(GStr_BuchungsJahr, LStr_Suchbegriff_Soll)
                                If LBln_Erfolg = True Then
                                    GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                                    GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                                    Dim LStr_Suchbegriff_Haben As String = LeftS(LFiba_ZeileFisch.Konto_Haben_Erstellung + Space(55), 15)
                                    LBln_Erfolg = Kontopruefen(GStr_BuchungsJahr, LStr_Suchbegriff_Haben)
                                    If LBln_Erfolg = True Then
                                        GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                                        GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse
                                        ' Only a positive amount is posted. A non-numeric amount
                                        ' has become 0 above and ends in the failure message, as
                                        ' does a negative amount. Where nothing is posted, the due
                                        ' date is not advanced.
                                        If LDou_Betrag > 0 Then
                                            Dim LFiba_Journal As New FIMANJournal
                                            ' Posting type 0 and marker 5 are passed unchanged to
                                            ' both JournalZeile and BUCHEN, so both calls record
                                            ' the same values.
                                            Dim LStr_Buchungsart As Integer = 0
                                            Dim LInt_Kennzeichnung As Integer = 5
                                            ' JournalZeile fills the journal object with the
                                            ' document number, date, the four template accounts
                                            ' and the amount. The amount is placed once on the
                                            ' debit side and once on the credit side, with every
                                            ' other split slot set to zero or empty. The filled
                                            ' object it returns is then used by BUCHEN and by all
                                            ' the follow-up steps.
                                            LFiba_Journal = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum,
                                                                         LFiba_ZeileFisch.Konto_Soll_Erstellung, LFiba_ZeileFisch.Konto_Haben_Erstellung,
                                                                         LFiba_ZeileFisch.Konto_Soll_Ausgleich, LFiba_ZeileFisch.Konto_Haben_Ausgleich, LDou_Betrag,
                                                                         LStr_Text1, LStr_Text2, LStr_Text3,
                                                                         False, False,  'Verbuchung
                                                                         0, 0,  'Umbuchung
                                                                         0, 0,  'Skonto
                                                                         LStr_Buchungsart, LInt_Kennzeichnung,
                                                                         LFiba_ZeileFisch.Konto_Soll_Erstellung, "", "", "", "", "", "", "",
                                                                         LFiba_ZeileFisch.Konto_Haben_Erstellung, "", "", "", "", "", "", "",
                                                                         LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_Betrag, 0, 0, 0, 0, 0, 0, 0,
                                                                         LFiba_Journal, LStr_Waehrung, LInt_MandantID,
                                                                         LFiba_ZeileFisch.Steuerrelevanz, LFiba_ZeileFisch.SteuerrelevanzKategorie)
                                            ' BUCHEN receives the row and class positions of the
                                            ' debit and credit accounts found above, and returns
                                            ' the ID of the new posting. That ID links the stored
                                            ' documents to the posting.
                                            Dim LInt_BuchungsID As Integer = BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(0, GInt_Sprache).Code, LStr_Buchungsart, LInt_Kennzeichnung, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_Betrag, LFiba_Journal)
                                            Agenten_Speak("Dauerbuchungen", "Buchung ist erfolgt !", True, True, AgentenSpeakIcons.Info)
                                            'Optionen durchführen
                                            NachBuchen_Optionen_durchfuehren(LFiba_Journal, DtpOPTermin.Value, CbTerminBuchen.Checked)
                                            ' Documents attached to the template are saved against
                                            ' the new posting ID, so this must run after BUCHEN.
                                            Dokumente_ausDauerbuchungen_speichern(MInt_aendernDB, LInt_BuchungsID)
                                            'Kostenverteilung
                                            Dim LInt_Objekt As Integer = Get_Tag(CbObjektDB)
                                            Dim LDat_Datum As Date = Convert.ToDateTime(LStr_Datum)
                                            Kostenverteilung_buchen(CbKostenartDB.SelectedIndex, LInt_Objekt, CbAusgabeArtDB.SelectedIndex, LFiba_Journal.Waehrung, LDat_Datum, LFiba_Journal.Text1, LFiba_Journal.Text2, LFiba_Journal.Text3, LFiba_Journal.Text4, LFiba_Journal.Text5, LFiba_Journal.Text6, LDou_Betrag, LInt_MandantID, Adresse_Schluessel_ID(LInt_MandantID, GSQLServer, GMandant))
                                        Else
                                            MsgBox("Es ist leider keine Buchung erfolgt !", MsgBoxStyle.Critical, "Dauerbuchungen-Fehler")
                                            Exit Try
                                        End If
                                    Else
                                        MsgBox("Haben-Konto existiert nicht !", MsgBoxStyle.Information, "Dauerbuchen")
                                        Exit Try
                                    End If
                                Else
                                    MsgBox("Soll-Konto existiert nicht !", MsgBoxStyle.Information, "Dauerbuchen")
                                    Exit Try
                                End If

                                ' Termin neu setzen
                                Dim LInt_Jahr As Integer = Year(LFiba_ZeileFisch.TERMIN)
                                Dim LInt_Monat As Integer = Month(LFiba_ZeileFisch.TERMIN)
                                Dim LInt_Tag As Integer = DateAndTime.Day(LFiba_ZeileFisch.TERMIN)
                                If LFiba_ZeileFisch.FRIST = 0 Then LInt_Tag = LInt_Tag + 1 ' 1 Tag
                                If LFiba_ZeileFisch.FRIST = 1 Then LInt_Tag = LInt_Tag + 7 ' 1 Woche
                                If LFiba_ZeileFisch.FRIST = 2 Then LInt_Tag = LInt_Tag + 14 ' 2 Wochen
                                If LFiba_ZeileFisch.FRIST = 3 Then LInt_Monat = LInt_Monat + 1 ' 1 Monat
                                If LFiba_ZeileFisch.FRIST = 4 Then LInt_Monat = LInt_Monat + 3 ' 1 Quartal
                                If LFiba_ZeileFisch.FRIST = 5 Then LInt_Monat = LInt_Monat + 6 ' 1/2 Jahr
                                If LFiba_ZeileFisch.FRIST = 6 Then LInt_Jahr = LInt_Jahr + 1 ' 1 Jahr
                                If LFiba_ZeileFisch.FRIST = 7 Then LInt_Monat = LInt_Monat + 2 ' 2 Monate
                                ' A day step past the end of the due date's month carries by that
                                ' month's real length. One carry is enough: the largest day step is
                                ' 14. Month and year steps keep the day, so it never carries here.
                                Dim LInt_Monatstage As Integer = Date.DaysInMonth(Year(LFiba_ZeileFisch.TERMIN), Month(LFiba_ZeileFisch.TERMIN))
                                If LInt_Tag > LInt_Monatstage Then
                                    LInt_Tag = LInt_Tag - LInt_Monatstage
                                    LInt_Monat = LInt_Monat + 1
                                End If
                                ' Month steps can overshoot December. Month 9 with FRIST 5 gives
                                ' 15, which becomes month 3 of the following year. Since the
                                ' largest month step is 6, one subtraction is enough.
                                If LInt_Monat > 12 Then
                                    LInt_Monat = LInt_Monat - 12
                                    LInt_Jahr = LInt_Jahr + 1
                                End If
                                ' A month or year step onto a shorter month keeps the day within
                                ' it: the 31st of January becomes the last day of February.
                                LInt_Tag = Math.Min(LInt_Tag, Date.DaysInMonth(LInt_Jahr, LInt_Monat))
                                LFiba_ZeileFisch.TERMIN = DateSerial(LInt_Jahr, LInt_Monat, LInt_Tag)
                                ' Change writes the new due date back. The entry fields are
                                ' cleared only when that write succeeds; on failure they keep
                                ' their values.
                                If Not LFiba_ZeileFisch.Change(GSQLServer, GMandant) Then
                                    Fehler.Anzeige("Fehler beim Speichern", "Dauerbuchung_aendern", "Die Dauerbuchung kann nicht gesichert werden.", True, False, False)
                                Else
                                    Felder_loeschen_Dauerbuchung()
                                End If
                            Else
                                MsgBox("Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", MsgBoxStyle.Critical, "Dauerbuchungen")
                            End If
                        Else ' lesen nicht erfolgreich ....
                            Fehler.Anzeige("Fehler beim Lesen", "Dauerbuchungen_Command1_Click1", "Die Dauerbuchung kann nicht gelesen werden", True, False, False)
                        End If
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Dauerbuchungen_Command1_Click1", ex, ex.Message, True, True, False)
                    End Try

                ' Recurring transfer: the template supplies the ordering bank data, the recipient
                ' account and bank, the accounts, the currency and the bank method. The recipient,
                ' the amount, the purposes, the foreign-transfer flag, the IBAN and the BIC are
                ' taken from the form. Unlike the posting branch, no document number is required
                ' and the amount is not checked for being positive. A non-numeric amount is saved
                ' as 0.
                Case 1 ' Dauerüberweisungen
                    Try
                        MInt_aendernUW = CInt(RightS(LStr_Daten, Len(LStr_Daten) - 2))
                        Dim LFiba_Dauerueberweisung As New FIMANUeberweisung
                        Dim LBln_OK As Boolean = LFiba_Dauerueberweisung.DauerLesen(MInt_aendernUW, GSQLServer, GMandant)
                        If LBln_OK = True Then
                            If KontoSperre(GStr_BuchungsJahr, LFiba_Dauerueberweisung.Konto_Soll_Erstellung) = False And KontoSperre(GStr_BuchungsJahr, LFiba_Dauerueberweisung.Konto_Haben_Erstellung) = False And KontoSperre(GStr_BuchungsJahr, LFiba_Dauerueberweisung.Konto_Soll_Ausgleich) = False And KontoSperre(GStr_BuchungsJahr, LFiba_Dauerueberweisung.Konto_Haben_Ausgleich) = False Then
                                Dim Laktuelles_Ueberweisung As New FIMANUeberweisung
                                Laktuelles_Ueberweisung.EMPFAENGER_NAME = txtUeberweisungBuchenEmpfaenger.Text
                                If Not IsNumeric(txtUeberweisungBuchenBetrag.Text) Then
                                    Laktuelles_Ueberweisung.BETRAG = 0
                                Else
                                    Laktuelles_Ueberweisung.BETRAG = Convert.ToDouble(txtUeberweisungBuchenBetrag.Text)
                                End If
                                Laktuelles_Ueberweisung.VERWENDUNGSZWECK1 = Datum_Wandler(txtUeberweisungBuchenVerwendungszweck1.Text)
                                Laktuelles_Ueberweisung.VERWENDUNGSZWECK2 = Datum_Wandler(txtUeberweisungBuchenVerwendungszweck2.Text)
                                Laktuelles_Ueberweisung.VERWENDUNGSZWECK3 = Datum_Wandler(txtUeberweisungBuchenVerwendungszweck3.Text)
                                ' The fourth purpose line carries the template's recipient name,
                                ' while the recipient name itself is the one typed on the form.
                                Laktuelles_Ueberweisung.VERWENDUNGSZWECK4 = LFiba_Dauerueberweisung.EMPFAENGER_NAME
                                Laktuelles_Ueberweisung.AUFTRAGGEBER_BANK = LFiba_Dauerueberweisung.AUFTRAGGEBER_BANK
                                Laktuelles_Ueberweisung.AUFTRAGGEBER_BLZ = LFiba_Dauerueberweisung.AUFTRAGGEBER_BLZ
                                Laktuelles_Ueberweisung.AUFTRAGGEBER_IBAN = LFiba_Dauerueberweisung.AUFTRAGGEBER_IBAN
                                Laktuelles_Ueberweisung.AUFTRAGGEBER_BIC = LFiba_Dauerueberweisung.AUFTRAGGEBER_BIC
                                Laktuelles_Ueberweisung.TERMIN_DATUM = LFiba_Dauerueberweisung.TERMIN_DATUM
                                Laktuelles_Ueberweisung.TERMIN_DATUM_ENDE = LFiba_Dauerueberweisung.TERMIN_DATUM_ENDE
                                Laktuelles_Ueberweisung.EMPFAENGER_KONTO = LFiba_Dauerueberweisung.EMPFAENGER_KONTO
                                Laktuelles_Ueberweisung.EMPFAENGER_BLZ = LFiba_Dauerueberweisung.EMPFAENGER_BLZ
                                Laktuelles_Ueberweisung.EMPFAENGER_BANK = LFiba_Dauerueberweisung.EMPFAENGER_BANK
                                Laktuelles_Ueberweisung.AUFTRAGGEBER_KONTO = LFiba_Dauerueberweisung.AUFTRAGGEBER_KONTO
                                Laktuelles_Ueberweisung.BELEG = LFiba_Dauerueberweisung.BELEG
                                Laktuelles_Ueberweisung.Konto_Soll_Erstellung = LFiba_Dauerueberweisung.Konto_Soll_Erstellung
                                Laktuelles_Ueberweisung.Konto_Haben_Erstellung = LFiba_Dauerueberweisung.Konto_Haben_Erstellung
                                Laktuelles_Ueberweisung.Konto_Soll_Ausgleich = LFiba_Dauerueberweisung.Konto_Soll_Ausgleich
                                Laktuelles_Ueberweisung.Konto_Haben_Ausgleich = LFiba_Dauerueberweisung.Konto_Haben_Ausgleich
                                Laktuelles_Ueberweisung.BUCHEN = LFiba_Dauerueberweisung.BUCHEN
                                Laktuelles_Ueberweisung.WAEHRUNG = LFiba_Dauerueberweisung.WAEHRUNG
                                Laktuelles_Ueberweisung.BANKMETHODE = LFiba_Dauerueberweisung.BANKMETHODE
                                Laktuelles_Ueberweisung.AUSFUEHREN_SEPA = chkAuslandsueberweisung.Checked
                                Laktuelles_Ueberweisung.EMPFAENGER_IBAN = txtEmpfaengerIBAN.Text
                                Laktuelles_Ueberweisung.EMPFAENGER_BIC = txtEmpfaengerBIC.Text
                                Laktuelles_Ueberweisung.EMPFAENGER_Zielland = ""
                                Laktuelles_Ueberweisung.Kostenart = LFiba_Dauerueberweisung.Kostenart
                                Laktuelles_Ueberweisung.Ausgabeart = LFiba_Dauerueberweisung.Ausgabeart
                                Laktuelles_Ueberweisung.Objekt = LFiba_Dauerueberweisung.Objekt
                                ' The prefix of the bank method string sets at most one execution
                                ' flag. A method with none of the three prefixes sets no flag.
                                If LeftS(LFiba_Dauerueberweisung.BANKMETHODE, 5) = "HBCI:" Then
                                    Laktuelles_Ueberweisung.AUSFUEHREN_HBCI = True
                                ElseIf LeftS(LFiba_Dauerueberweisung.BANKMETHODE, 4) = "DTA:" Then
                                    Laktuelles_Ueberweisung.AUSFUEHREN_DTA = True
                                ElseIf LeftS(LFiba_Dauerueberweisung.BANKMETHODE, 8) = "PIN/TAN:" Then
                                    Laktuelles_Ueberweisung.AUSFUEHREN_PIN = True
                                End If
                                ' EinzelHinzufuegen stores the single transfer and returns its ID.
                                ' Only a non-zero ID leads to the due date being advanced and
                                ' documents being copied.
                                Dim LInt_BuchungsID As Integer = Laktuelles_Ueberweisung.EinzelHinzufuegen(GSQLServer, GMandant)
                                If LInt_BuchungsID = 0 Then
                                    Fehler.Anzeige("Fehler beim Speichern", "Ueberweisung übernehmen", "Die Überweisung kann nicht gesichert werden.", True, False, False)
                                Else
                                    txtUeberweisungBuchenEmpfaenger.Text = ""
                                    txtUeberweisungBuchenVerwendungszweck1.Text = ""
                                    txtUeberweisungBuchenVerwendungszweck2.Text = ""
                                    txtUeberweisungBuchenVerwendungszweck3.Text = ""
                                    txtUeberweisungBuchenBetrag.Text = ""
                                    ' Termin neu setzen
                                    Dim LInt_Jahr As Integer = Year(LFiba_Dauerueberweisung.TERMIN_DATUM)
                                    Dim LInt_Monat As Integer = Month(LFiba_Dauerueberweisung.TERMIN_DATUM)
                                    Dim LInt_Tag As Integer = DateAndTime.Day(LFiba_Dauerueberweisung.TERMIN_DATUM)
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 5 Then LInt_Tag = LInt_Tag + 1 ' 1 Tag
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 4 Then LInt_Tag = LInt_Tag + 7 ' 1 Woche
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 3 Then LInt_Monat = LInt_Monat + 1 ' 1 Monat
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 2 Then LInt_Monat = LInt_Monat + 3 ' 1 Quartal
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 1 Then LInt_Monat = LInt_Monat + 6 ' 1/2 Jahr
                                    If LFiba_Dauerueberweisung.ZEIT_RHYMTMUS = 0 Then LInt_Jahr = LInt_Jahr + 1 ' 1 Jahr
                                    Dim LInt_Monatstage As Integer = Date.DaysInMonth(Year(LFiba_Dauerueberweisung.TERMIN_DATUM), Month(LFiba_Dauerueberweisung.TERMIN_DATUM))
                                    If LInt_Tag > LInt_Monatstage Then
                                        LInt_Tag = LInt_Tag - LInt_Monatstage
                                        LInt_Monat = LInt_Monat + 1
                                    End If
                                    If LInt_Monat > 12 Then
                                        LInt_Monat = LInt_Monat - 12
                                        LInt_Jahr = LInt_Jahr + 1
                                    End If
                                    LInt_Tag = Math.Min(LInt_Tag, Date.DaysInMonth(LInt_Jahr, LInt_Monat))
                                    LFiba_Dauerueberweisung.TERMIN_DATUM = DateSerial(LInt_Jahr, LInt_Monat, LInt_Tag)
                                    ' DauerAendern saves the advanced due date on the template.
                                    ' The transfer fields are cleared only when that save
                                    ' succeeds.
                                    If Not LFiba_Dauerueberweisung.DauerAendern(GSQLServer, GMandant) Then
                                        Fehler.Anzeige("Fehler beim Speichern", "DUeberweisung_aendern", "Die Überweisung kann nicht gesichert werden.", True, False, False)
                                    Else
                                        Felder_loeschen_Dauerueberweisung()
                                    End If
                                    ' Documents are copied to the new transfer even when saving
                                    ' the due date failed, because this step depends only on the
                                    ' transfer ID.
                                    Dokumente_ausDauerUeberweisungen_speichern(MInt_aendernUW, LInt_BuchungsID)
                                End If
                            Else
                                MsgBox("Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", MsgBoxStyle.Critical, "Buchen")
                            End If
                        Else
                            Agenten_Speak("Lesefehler", "Die Dauer-Überweisung kann nicht gelesen werden", True, True, AgentenSpeakIcons.Err)
                        End If

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Dauerbuchungen_Command1_Click2", ex, ex.Message, True, True, False)
                    End Try
            End Select
        End If
        ' Reloading the due list runs after every branch, including a refused booking. Items that
        ' were booked drop out or move once their due date has advanced.
        fällige_Dauerbuchungen_auflisten()
    End Sub

    ''' <summary>
    ''' Clears the open-posting entry fields after a successful booking and sets the cost-type box
    ''' back to its first entry. That box must not be empty, otherwise setting SelectedIndex to 0
    ''' throws.
    ''' </summary>
    Public Sub Felder_loeschen_Dauerbuchung()
        TxtOffeneBuchung_Text3.Text = ""
        TxtOffeneBuchung_Text2.Text = ""
        TxtOffeneBuchung_Text1.Text = ""
        TxtOffeneBuchung_Betrag.Text = ""
        TxtOffeneBuchung_Haben.Text = ""
        TxtOffeneBuchung_Soll.Text = ""
        CbKostenartDB.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clears the transfer entry fields and sets the transfer cost-type box back to its first
    ''' entry. That box must not be empty for SelectedIndex 0 to be valid.
    ''' </summary>
    Public Sub Felder_loeschen_Dauerueberweisung()
        txtUeberweisungBuchenEmpfaenger.Text = ""
        txtUeberweisungBuchenVerwendungszweck1.Text = ""
        txtUeberweisungBuchenVerwendungszweck2.Text = ""
        txtUeberweisungBuchenVerwendungszweck3.Text = ""
        txtUeberweisungBuchenBetrag.Text = ""
        CbKostenartUeberweisung.SelectedIndex = 0
    End Sub
End Class
