Imports System.Data.SqlClient

Partial Module FIBU_Modul

    ''' <summary>
    ''' These are the two status values 0 and 1 used for an account slot.
    ''' </summary>
    Public CSho_KONTOFREI As Short = 0
    Public CSho_KONTOBELEGT As Short = 1
    Public GDou_Summe_Soll As Double
    Public GDou_Summe_Haben As Double
    Private MInt_Art As Integer

    Private MLon_DateiLänge As Long
    Private MLon_DateiLänge_Berechnet As Long
    Private MInt_RecordLen As Integer
    Public GInt_Dateinummer_SpeicherOpen As Integer

#Region "ActiveDocument globale Dim"

    Private MStr_Beleg, MStr_Soll_Konto1, MStr_Soll_Konto2, MStr_Soll_Konto3, MStr_Soll_Konto4 As String
    Private MStr_Soll_Konto5, MStr_Soll_Konto6, MStr_Soll_Konto7, MStr_Soll_Konto8 As String
    Private MStr_Haben_Konto1, MStr_Haben_Konto2, MStr_Haben_Konto3, MStr_Haben_Konto4 As String
    Private MStr_Haben_Konto5, MStr_Haben_Konto6, MStr_Haben_Konto7, MStr_Haben_Konto8 As String
    Private MDou_Betrag_Soll1, MDou_Betrag_Soll2, MDou_Betrag_Soll3, MDou_Betrag_Soll4 As Double
    Private MDou_Betrag_Soll5, MDou_Betrag_Soll6, MDou_Betrag_Soll7, MDou_Betrag_Soll8 As Double
    Private MDou_Betrag_Haben1, MDou_Betrag_Haben2, MDou_Betrag_Haben3, MDou_Betrag_Haben4 As Double
    Private MDou_Betrag_Haben5, MDou_Betrag_Haben6, MDou_Betrag_Haben7, MDou_Betrag_Haben8 As Double
    Public GStr_Datei_Name As String

    Private MInt_Save As Integer
    Private MInt_Ok As Integer

#End Region

    Public Info_LageBericht As Integer

#Region "*** Verwaltung Journal ***"

#Region "Buchungsjahr anlegen"

    Private MStr_Pfad As String
    Private MBoo_Anlegen As Boolean

    ''' <summary>
    ''' This writes record 1 of the new year's journal with the given date and the marker text
    ''' ":angelegt". All other fields of Journalbuchen are written with whatever values they hold at
    ''' that moment.
    ''' </summary>
    Public Sub Journal_anlegen(ByVal LStr_Datum As String)

        Dim LInt_Dateinr As Integer

        LInt_Dateinr = FreeFile()

        RelJournal(LInt_Dateinr, FIMANParameter.GStr_BuchungsJahr)
        Journalbuchen.Datum = LStr_Datum
        Journalbuchen.Text1 = ":angelegt"
        FilePut(LInt_Dateinr, Journalbuchen, 1)
        FileClose(LInt_Dateinr)
    End Sub

    ''' <summary>
    ''' This converts the file journal of the given year into database bookings. Single bookings go
    ''' through BUCHEN, and split bookings are posted slot by slot. Errors are shown per record and
    ''' do not stop the run.
    ''' </summary>
    Public Sub Journal_nach_Datenbank_konvertieren(LStr_aktuelles_Jahr As String, LvFehler As ListView)

        Dim LInt_Dateinr As Integer
        Dim LInt_Buchung_Zaehler As Long
        Dim LBoo_konvertierenStart As Boolean
        Dim LInt_BuchungenAnzahl As Integer
        Dim JournalEintrag As FIMANJournal
        Dim LBoo_mehrfacheBuchung As Boolean
        Dim LBoo_Fehler As Boolean = False

        LBoo_konvertierenStart = True

        ' The database is opened here when it is not open yet, because both BUCHEN and the split
        ' posting write to it.
        If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then
            FIMANDatenbank.GSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.FiBu_BuchungsjahrLaden, LvFehler, True)
        End If
        FIBU_Global.Buchungsjahr_anzeigen()

        LInt_Dateinr = FreeFile()
        RelJournal(LInt_Dateinr, LStr_aktuelles_Jahr)
        Try
            ' The journal file stays locked for the whole conversion. Errors in single records are
            ' caught inside the loop, so they do not skip the Unlock.
            Lock(LInt_Dateinr)

            LInt_BuchungenAnzahl = 1
            ' Only the most recent GCInt_Maxbuchen_Gitter + 1 records are converted. For example,
            ' with 2500 records the loop runs from 550 to 2500, which is 1951 records. With 1950
            ' or fewer it starts at record 1.
            If GLon_Journal_gebucht_Anzahl > GCInt_Maxbuchen_Gitter Then
                LInt_BuchungenAnzahl = CInt(GLon_Journal_gebucht_Anzahl - GCInt_Maxbuchen_Gitter)
            End If

            For LInt_Buchung_Zaehler = LInt_BuchungenAnzahl To GLon_Journal_gebucht_Anzahl
                Try
                    ' Record numbers are 1-based, and the loop reads them into the shared
                    ' Journalbuchen structure.
                    FileGet(LInt_Dateinr, Journalbuchen, LInt_Buchung_Zaehler)
                    JournalEintrag = New FIMANJournal
                    JournalEintrag.BUCHUNGSJAHR = LStr_aktuelles_Jahr
                    JournalEintrag.BetragEinzelbuchung = Journalbuchen.BETRAG
                    JournalEintrag.Beleg = Journalbuchen.Beleg

                    ' A five-character date holds day and month only, so the year being converted
                    ' is appended before CDate parses it. CDate follows the current culture, so
                    ' the "dd.MM.yyyy" form relies on a culture that reads it that way.
                    If Journalbuchen.Datum.Length = 5 Then
                        Journalbuchen.Datum = Journalbuchen.Datum & "." & LStr_aktuelles_Jahr
                    End If

                    JournalEintrag.Datum = CDate(Journalbuchen.Datum)

                    JournalEintrag.SollKontoEinzelbuchung_Erstellung = Journalbuchen.Soll
                    JournalEintrag.HabenKontoEinzelbuchung_Erstellung = Journalbuchen.Haben
                    JournalEintrag.SollKontoEinzelbuchung_Ausgleich = ""
                    JournalEintrag.HabenKontoEinzelbuchung_Ausgleich = ""
                    JournalEintrag.Text1 = Journalbuchen.Text1
                    JournalEintrag.Text2 = Journalbuchen.Text2
                    JournalEintrag.Text3 = Journalbuchen.Text3
                    JournalEintrag.Text4 = Journalbuchen.Text4
                    JournalEintrag.Text5 = Journalbuchen.Text5
                    JournalEintrag.Text6 = Journalbuchen.Text6
                    JournalEintrag.Kontrolle = Journalbuchen.KONTROLLE

                    ' The record number is stored as the first index.
                    JournalEintrag.Index1 = CInt(LInt_Buchung_Zaehler)
                    JournalEintrag.Index2 = Journalbuchen.Index2
                    JournalEintrag.Index3 = Journalbuchen.Index3
                    JournalEintrag.Index4 = Journalbuchen.Index4
                    JournalEintrag.SOLLNR = ConvertToInteger(Journalbuchen.SOLLNR)
                    JournalEintrag.HABENNR = ConvertToInteger(Journalbuchen.HABENNR)
                    JournalEintrag.Splitting = Journalbuchen.SPLITTING
                    JournalEintrag.Kontrolle = Journalbuchen.KONTROLLE
                    JournalEintrag.Buchart = Journalbuchen.BUCHART

                    ' Every converted booking is marked with the customer booking source, whatever
                    ' it was in the file.
                    JournalEintrag.Buchungsquelle = CInt(Buchungsquelle_ART.Konvertierung)

                    JournalEintrag.SollKonto1Doppelbuchung = Journalbuchen.SOLL1
                    JournalEintrag.SollKonto2Doppelbuchung = Journalbuchen.SOLL2
                    JournalEintrag.SollKonto3Doppelbuchung = Journalbuchen.SOLL3
                    JournalEintrag.SollKonto4Doppelbuchung = Journalbuchen.SOLL4
                    JournalEintrag.HabenKonto1Doppelbuchung = Journalbuchen.Haben1
                    JournalEintrag.HabenKonto2Doppelbuchung = Journalbuchen.Haben2
                    JournalEintrag.HabenKonto3Doppelbuchung = Journalbuchen.Haben3
                    JournalEintrag.HabenKonto4Doppelbuchung = Journalbuchen.Haben4

                    JournalEintrag.BetragSoll1Doppelbuchung = Journalbuchen.Betrag_soll1
                    JournalEintrag.BetragSoll2Doppelbuchung = Journalbuchen.Betrag_soll2
                    JournalEintrag.BetragSoll3Doppelbuchung = Journalbuchen.Betrag_soll3
                    JournalEintrag.BetragSoll4Doppelbuchung = Journalbuchen.Betrag_soll4
                    JournalEintrag.BetragHaben1Doppelbuchung = Journalbuchen.Betrag_haben1
                    JournalEintrag.BetragHaben2Doppelbuchung = Journalbuchen.Betrag_haben2
                    JournalEintrag.BetragHaben3Doppelbuchung = Journalbuchen.Betrag_haben3
                    JournalEintrag.BetragHaben4Doppelbuchung = Journalbuchen.Betrag_haben4

                    LBoo_mehrfacheBuchung = False

                    Select Case Journalbuchen.SPLITTING
                        Case False

                            LBoo_mehrfacheBuchung = False

                        Case True
                            ' Only the first record of a run of split records is converted. A
                            ' split record that repeats all eight debit and credit account fields,
                            ' their amounts and the date of the record just before it, with both
                            ' flagged as split, counts as a further line of the same split booking
                            ' and is skipped. This works because Buchung_konvertieren posts all
                            ' eight slots from that first record.
                            If Journalbuchen_vorherige_Buchung.SOLL1 = Journalbuchen.SOLL1 And Journalbuchen_vorherige_Buchung.SOLL2 = Journalbuchen.SOLL2 And Journalbuchen_vorherige_Buchung.SOLL3 = Journalbuchen.SOLL3 And
                                    Journalbuchen_vorherige_Buchung.SOLL4 = Journalbuchen.SOLL4 And Journalbuchen_vorherige_Buchung.Haben1 = Journalbuchen.Haben1 And Journalbuchen_vorherige_Buchung.Haben2 = Journalbuchen.Haben2 And
                                    Journalbuchen_vorherige_Buchung.Haben3 = Journalbuchen.Haben3 And Journalbuchen_vorherige_Buchung.Haben4 = Journalbuchen.Haben4 _
                                    And Journalbuchen_vorherige_Buchung.Datum = Journalbuchen.Datum _
                                    And Journalbuchen_vorherige_Buchung.Betrag_soll1 = Journalbuchen.Betrag_soll1 And Journalbuchen_vorherige_Buchung.Betrag_soll2 = Journalbuchen.Betrag_soll2 _
                                    And Journalbuchen_vorherige_Buchung.Betrag_soll3 = Journalbuchen.Betrag_soll3 And Journalbuchen_vorherige_Buchung.Betrag_soll4 = Journalbuchen.Betrag_soll4 _
                                    And Journalbuchen_vorherige_Buchung.Betrag_haben1 = Journalbuchen.Betrag_haben1 And Journalbuchen_vorherige_Buchung.Betrag_haben2 = Journalbuchen.Betrag_haben2 _
                                    And Journalbuchen_vorherige_Buchung.Betrag_haben3 = Journalbuchen.Betrag_haben3 And Journalbuchen_vorherige_Buchung.Betrag_haben4 = Journalbuchen.Betrag_haben4 _
                                    And Journalbuchen_vorherige_Buchung.SPLITTING = True And Journalbuchen.SPLITTING = True Then

                                LBoo_mehrfacheBuchung = True
                            End If
                    End Select

                    If LBoo_mehrfacheBuchung = False Then
                        Buchung_konvertieren(LStr_aktuelles_Jahr, JournalEintrag)
                    End If

                    ' The previous record is only updated after a record is handled without error.
                    ' A record that throws is therefore never compared against in the split check.
                    Journalbuchen_vorherige_Buchung = Journalbuchen
                Catch ex As Exception
                    Call Fehler.Anzeige("ERROR", "JOURNAL_ANZEIGE", ex, ex.Message, True, True, False)
                End Try
            Next LInt_Buchung_Zaehler
            ' This line is skipped only when an error escapes the loop. FileClose below runs in
            ' every case.
            Unlock(LInt_Dateinr)
        Catch ex As Exception
            LBoo_Fehler = True
            Call Fehler.Anzeige("ERROR", "JOURNAL_ANZEIGE", ex, ex.Message, True, True, False)
        End Try

        FileClose(LInt_Dateinr)

        If LBoo_Fehler Then Exit Sub

        Call Agenten_Speak("Journal konvertieren", "Das Journal wurde in die Datenbank konvertiert", True, False, AgentenSpeakIcons.None)
        ' The version is set to 1 after every run in which the outer Catch did not fire, even
        ' when single records failed.
        FIMANParameter.GInt_JournalVersion = 1
    End Sub

    ''' <summary>
    ''' This returns the new journal ID when Add reports more than zero rows. Otherwise it returns 0
    ''' and shows an error, so callers must treat 0 as failure.
    ''' </summary>
    Public Function Journal_Buchung_durchfuehren(journal As FIMANJournal) As Integer
        Dim LInt_JournalID As Integer = 0

        If journal.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
            'FehlerundInfoFenster für Kunden
            Call Info_Zeile("INFO", "Journal buchen:" & journal.Datum.ToShortDateString & " " & journal.Beleg & " " & journal.Text1, "", False)
            LInt_JournalID = journal.ID
        Else
            LInt_JournalID = 0
            Call Fehler.Anzeige("Journal buchen", "Journal_Buchung_durchfuehrenSQL", "Fehler beim Journal buchen." & journal.Datum.ToShortDateString & " " & journal.Beleg & " " & journal.Text1, True, True, False)
        End If

        Return LInt_JournalID
    End Function

    ''' <summary>
    ''' A single booking is posted once through BUCHEN. A split booking posts every filled slot
    ''' separately, and only when the debit and credit totals agree.
    ''' </summary>
    Public Sub Buchung_konvertieren(LStr_aktuelles_Jahr As String, journal As FIMANJournal)

        Select Case journal.Splitting
            'Kunden-Buchungen
            Case False
                Dim LStr_Soll_Konto1 As String
                Dim LStr_Haben_Konto1 As String
                Dim GStr_Buchungszahl_Kunde As String

                ' The account is padded with spaces and then cut to 15 characters, so "1200"
                ' becomes "1200" followed by 11 spaces. Kontopruefen receives it in this
                ' fixed-width form.
                LStr_Soll_Konto1 = (HelperModul.LeftS(journal.SollKontoEinzelbuchung_Erstellung & "                                                         ", 15))
                ' When the account is not found, both coordinates are set to -1 for BUCHEN.
                ' Otherwise they come from the row and class that Kontopruefen left in
                ' FIMANParameter, so they must be read right after the call.
                If Kontopruefen(LStr_aktuelles_Jahr, LStr_Soll_Konto1) = False Then
                    GInt_BuchenKoordinaten_oy1 = -1
                    GInt_BuchenKoordinaten_ox1 = -1
                Else
                    GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
                End If

                ' The credit account gets the same 15-character padding and lookup as the debit
                ' account, with the result stored in the second coordinate pair.
                LStr_Haben_Konto1 = (HelperModul.LeftS(journal.HabenKontoEinzelbuchung_Erstellung & "                                                         ", 15))
                If Kontopruefen(LStr_aktuelles_Jahr, LStr_Haben_Konto1) = False Then
                    GInt_BuchenKoordinaten_oy2 = -1
                    GInt_BuchenKoordinaten_ox2 = -1
                Else
                    GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
                End If
                GStr_Buchungszahl_Kunde = "00000"
                ' Journalbuchen.SPLITTING is read from the shared record. During conversion that
                ' is the record just loaded.
                BUCHEN(LStr_aktuelles_Jahr, 1, GStr_Buchungszahl_Kunde, journal.Buchart, journal.Buchungsquelle, False, Journalbuchen.SPLITTING,
                        GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, journal.BetragEinzelbuchung, journal)

            Case True   'Splitting
                Dim LInt_monat, LInt_Tag As Integer
                Dim LInt_Pos As Integer
                Dim LStr_D_Datum As String
                Dim LDou_Betraege_Soll(7) As Double
                Dim LDou_Betraege_Haben(7) As Double
                Dim LStr_Text1, LStr_Text2 As String
                Dim LStr_Konto_Soll(7) As String
                Dim LStr_Konto_Haben(7) As String
                Dim LDou_summe_Soll, LDou_Summe_Haben As Double
                Dim LDou_betrag_soll As Double
                Dim LDou_betrag_haben As Double
                Dim LStr_Beleg As String
                Dim LStr_Text_Zeile3(7) As String
                Dim GStr_Waehrung_Buchung As String
                Dim LInt_Kostenstelle As Integer
                Dim LStr_Konto_Soll_Ausgleich As String
                Dim LStr_Konto_Haben_Ausgleich As String

                Call konten_schliessen()

                MStr_Beleg = journal.Beleg.TrimEnd
                ' The date is handed on in "dd.MM" form, day first.
                LStr_D_Datum = Format(journal.Datum, "dd.MM")

                LInt_monat = ConvertToInteger(Mid(LStr_D_Datum, 1, 2))
                LInt_Tag = ConvertToInteger(Mid(LStr_D_Datum, 4, 2))

                LDou_summe_Soll = 0
                LDou_Summe_Haben = 0
                ' The split arrays use indexes 0 to 7 for slots 1 to 8 of the journal entry.
                LStr_Beleg = journal.Beleg
                LStr_Text1 = journal.Text1.TrimEnd
                LStr_Text2 = journal.Text2.TrimEnd
                LDou_Betraege_Soll(0) = journal.BetragSoll1Doppelbuchung
                LDou_Betraege_Soll(1) = journal.BetragSoll2Doppelbuchung
                LDou_Betraege_Soll(2) = journal.BetragSoll3Doppelbuchung
                LDou_Betraege_Soll(3) = journal.BetragSoll4Doppelbuchung
                LDou_Betraege_Soll(4) = journal.BetragSoll5Doppelbuchung
                LDou_Betraege_Soll(5) = journal.BetragSoll6Doppelbuchung
                LDou_Betraege_Soll(6) = journal.BetragSoll7Doppelbuchung
                LDou_Betraege_Soll(7) = journal.BetragSoll8Doppelbuchung
                LDou_Betraege_Haben(0) = journal.BetragHaben1Doppelbuchung
                LDou_Betraege_Haben(1) = journal.BetragHaben2Doppelbuchung
                LDou_Betraege_Haben(2) = journal.BetragHaben3Doppelbuchung
                LDou_Betraege_Haben(3) = journal.BetragHaben4Doppelbuchung
                LDou_Betraege_Haben(4) = journal.BetragHaben5Doppelbuchung
                LDou_Betraege_Haben(5) = journal.BetragHaben6Doppelbuchung
                LDou_Betraege_Haben(6) = journal.BetragHaben7Doppelbuchung
                LDou_Betraege_Haben(7) = journal.BetragHaben8Doppelbuchung
                LStr_Konto_Soll(0) = journal.SollKonto1Doppelbuchung
                LStr_Konto_Soll(1) = journal.SollKonto2Doppelbuchung
                LStr_Konto_Soll(2) = journal.SollKonto3Doppelbuchung
                LStr_Konto_Soll(3) = journal.SollKonto4Doppelbuchung
                LStr_Konto_Soll(4) = journal.SollKonto5Doppelbuchung
                LStr_Konto_Soll(5) = journal.SollKonto6Doppelbuchung
                LStr_Konto_Soll(6) = journal.SollKonto7Doppelbuchung
                LStr_Konto_Soll(7) = journal.SollKonto8Doppelbuchung
                LStr_Konto_Haben(0) = journal.HabenKonto1Doppelbuchung
                LStr_Konto_Haben(1) = journal.HabenKonto2Doppelbuchung
                LStr_Konto_Haben(2) = journal.HabenKonto3Doppelbuchung
                LStr_Konto_Haben(3) = journal.HabenKonto4Doppelbuchung
                LStr_Konto_Haben(4) = journal.HabenKonto5Doppelbuchung
                LStr_Konto_Haben(5) = journal.HabenKonto6Doppelbuchung
                LStr_Konto_Haben(6) = journal.HabenKonto7Doppelbuchung
                LStr_Konto_Haben(7) = journal.HabenKonto8Doppelbuchung
                GStr_Waehrung_Buchung = journal.Waehrung

                LInt_Kostenstelle = 0

                For LInt_Pos = 0 To 7
                    ' An amount whose account field is empty is zeroed before summing, so it
                    ' neither enters the totals nor gets posted. Only positive amounts are
                    ' cleared; a negative amount with no account stays in the sum.
                    If LStr_Konto_Soll(LInt_Pos) = "" And LDou_Betraege_Soll(LInt_Pos) > 0 Then
                        LDou_Betraege_Soll(LInt_Pos) = 0
                    End If
                    If LStr_Konto_Haben(LInt_Pos) = "" And LDou_Betraege_Haben(LInt_Pos) > 0 Then
                        LDou_Betraege_Haben(LInt_Pos) = 0
                    End If
                    LDou_summe_Soll = LDou_summe_Soll + LDou_Betraege_Soll(LInt_Pos)
                    LDou_Summe_Haben = LDou_Summe_Haben + LDou_Betraege_Haben(LInt_Pos)
                Next LInt_Pos

                ' The totals count as equal only when their default string forms match, so both
                ' sides must print identically.
                If LDou_summe_Soll.ToString = LDou_Summe_Haben.ToString Then

                    ' When the totals agree but are zero or negative, nothing is posted and no
                    ' message is shown.
                    If LDou_summe_Soll > 0 Then

                        ' Each slot posts its debit side and its credit side as two separate
                        ' bookings. The other side of each is
                        ' FIMANParameter.GStr_Buchung_doppelText.
                        For LInt_Pos = 0 To 7
                            ' The offset accounts are empty for converted records, because the
                            ' conversion sets them to "".
                            LStr_Konto_Soll_Ausgleich = journal.SollKontoEinzelbuchung_Ausgleich
                            LStr_Konto_Haben_Ausgleich = journal.HabenKontoEinzelbuchung_Ausgleich
                            Dim LBoo_DA As Boolean = False
                            Dim LStr_da_text As String = ""

                            LDou_betrag_soll = LDou_Betraege_Soll(LInt_Pos)
                            LDou_betrag_haben = LDou_Betraege_Haben(LInt_Pos)
                            LStr_Text_Zeile3(LInt_Pos) = journal.Text3
                            If LDou_Betraege_Soll(LInt_Pos) > 0 And LStr_Konto_Soll(LInt_Pos) <> "" Then

                                Call Doppelbuchen_UST(MStr_Beleg, LStr_D_Datum, LStr_Konto_Soll(LInt_Pos), FIMANParameter.GStr_Buchung_doppelText, LStr_Konto_Soll_Ausgleich, LStr_Konto_Haben_Ausgleich, LDou_betrag_soll, LStr_Text1, LStr_Text2, LStr_Text_Zeile3(LInt_Pos), LStr_Konto_Soll, LStr_Konto_Haben, LDou_Betraege_Soll, LDou_Betraege_Haben, GStr_Waehrung_Buchung, LInt_Kostenstelle, LBoo_DA, LStr_da_text)

                            End If
                            If LDou_Betraege_Haben(LInt_Pos) > 0 And LStr_Konto_Haben(LInt_Pos) <> "" Then

                                Call Doppelbuchen_UST(MStr_Beleg, LStr_D_Datum, FIMANParameter.GStr_Buchung_doppelText, LStr_Konto_Haben(LInt_Pos), LStr_Konto_Soll_Ausgleich, LStr_Konto_Haben_Ausgleich, LDou_betrag_haben, LStr_Text1, LStr_Text2, LStr_Text_Zeile3(LInt_Pos), LStr_Konto_Soll, LStr_Konto_Haben, LDou_Betraege_Soll, LDou_Betraege_Haben, GStr_Waehrung_Buchung, LInt_Kostenstelle, LBoo_DA, LStr_da_text)

                            End If

                        Next LInt_Pos

                    End If

                Else
                    ' When the totals differ, nothing from this split booking is posted.
                    Call MsgBox("Die Soll- und Haben-Seite haben keine gleiche Summe !", vbCritical + vbDefaultButton1, "Buchen")
                End If

        End Select
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' This must equal the upper bound of FStr_file_name and FLon_file_len.
    ''' </summary>
    Public Const GCInt_file_max As Integer = 3020
    Public GInt_file_anz As Integer
    Public Const GCInt_Buchungszeilen As Integer = 7
    ''' <summary>
    ''' This is the upper bound of the per-account tables sized 3310. VB bounds are inclusive, so
    ''' each table holds 3311 entries.
    ''' </summary>
    Public Const GCInt_KontenMax As Integer = 3310
    ''' <summary>
    ''' This limits how many recent records the journal conversion reads.
    ''' </summary>
    Public Const GCInt_Maxbuchen_Gitter As Integer = 1950
    Public Const GCInt_MaxBuchen_List As Integer = 10000
    ''' <summary>
    ''' This must equal the first upper bound of T_Bilanz, T_Bilanz_Kurzdarstellung and
    ''' T_Bilanz_Text.
    ''' </summary>
    Public Const GCInt_Max_Bilanz As Integer = 3560
    Public Const GCInt_Max_DB As Integer = 100
    Public Const GCInt_Max_Ebk As Integer = 3310
    Public GInt_Buchungen_im_Konto As Integer

    Public GLon_Journal_gebucht_Anzahl As Long 'so viele Datensätze im Journal, so viele sind gebucht
    Public GInt_Budget_Anzahl As Integer
    Public GInt_Pattern_Anz As Integer
    Public GInt_Kreditoren_Anzahl As Integer
    Public GInt_Ebk_Anz_aktiv As Integer 'Eintrag von Eröffnungsbilanz-Kontenstrom DOP Aktiva
    Public GInt_Ebk_Anz_passiv As Integer  'Eintrag von Eröffnungsbilanz-Kontenstrom DOP Passiva

    Public GInt_BuchenKoordinaten_ox1 As Integer
    Public GInt_BuchenKoordinaten_ox2 As Integer
    Public GInt_BuchenKoordinaten_oy1 As Integer
    Public GInt_BuchenKoordinaten_oy2 As Integer

    Public T_Gebucht As TYPE_DEF_KONTENZEILEN
    Public T_Monat_Gebucht As TYPE_DEF_KONTENZEILEN
    Public Journalbuchen_alt As TYPE_DEF_JOURNALZEILEKONTO_ALT
    Public Journalbuchen_alt2 As TYPE_DEF_JOURNALZEILEKONTO_ALT2
    Public Journalbuchen As TYPE_DEF_JOURNALZEILEKONTO
    Public Journalbuchen_vorherige_Buchung As TYPE_DEF_JOURNALZEILEKONTO
    Public T_Buch As TYPE_DEF_BUCHEN
    Public GInt_Jahresabschluss_SBK_Anzahl As Integer
    Public GStr_Jahres_Datum As String

#Region "TYPE DEFINITIONEN"

    Public T_BudgetPlanung(3310) As TYPE_DEF_BUDGET

    'Monatsabschluss

    Public GT_MonatssummenListe(GCInt_Max_Jahre) As FIMANMonatsabschlussSummen

    Public T_DT(330, 9) As TYPE_DEF_KONTO '9 = 31.12.

#End Region

#Region "globale Tabellen"

    Public FStr_file_name(3020) As String
    Public FLon_file_len(3020) As Long
    Public T_Bilanz_Text(3560) As String

    Public T_DT_ALT1(330, 9) As TYPE_DEF_KONTO_ALT1_705
    Public T_DT_ALT2(330, 9) As TYPE_DEF_KONTO_ALT1

    Public T_SaldenListe_Saldo As TYPE_DEF_SALDENLISTE_NEU

    Public DT_Alt(330, 9) As TYPE_DEF_KONTO_ALT2 '9 = 31.12.
    Public DT_Alt2(330, 9) As TYPE_DEF_KONTO_ALT3 'Monatsübersicht Buchen

    Public T_Su_NR(10000) As Integer

    ''' <summary>
    ''' The second index runs from 0 to 24, giving 25 values per account.
    ''' </summary>
    Public T_Monat_Salden(3310, 24) As Double 'wird in der Monatsübersicht gebraucht

    Public T_SBK_BILANZ(3310, 2) As TYPE_DEF_BILANZ_GLIEDERUNG

    Public T_JahresAbschluss_SBK(3310) As TYPE_DEF_JA_SBK

    Public T_JahresAbschluss_GUV(3310) As TYPE_DEF_JA_GUV

    Public T_Bilanz(3560, 3) As TYPE_DEF_BILANZ_GLIEDERUNG
    Public T_Bilanz_Kurzdarstellung(3560, 0) As TYPE_DEF_BILANZ_GLIEDERUNG

    Public GDou_Salden(330, 9) As Double

    Public GBoo_Offen_Journal_Anzeige As Boolean = False
    Public GBoo_Offen_Kontoauszug_Auflisten As Boolean = False
    Public GBoo_SaldenListe_BerechnungsPflicht As Boolean = False

    Public GDou_Bilanz_Aufwand As Double
    Public GDou_Bilanz_Ertrag As Double
    Public GDou_Bilanz_Aktiv As Double
    Public GDou_Bilanz_Passiv As Double

    Public GInt_Sbk_AK_Anz As Integer
    Public GInt_Sbk_PA_Anz As Integer

    Public GInt_Guv_Anz As Integer
    Public GInt_Guv_Anz_Kurzdarstellung As Integer

    Public GInt_Unt_Anz As Integer
    Public GDou_Gewinn As Double
    Public GDou_Verlust As Double
    Public GStr_Alt_Datenpfad As String
    Public GStr_Neu_Datenpfad As String
    Public GBoo_Exist As Boolean 'Bilanz exitiert schone
    Public GBoo_Bilanz_Gliederung As Boolean
    Public GBoo_Konten_Angelegt As Boolean
    Public GBoo_Steuer_Anlegen As Boolean
    Public GInt_Klasse2 As Integer 'Nummer der Klasse (=3301)

    Public GDou_BILANZKENNZAHL_Summe_Aktiv_Konten As Double
    Public GDou_BILANZKENNZAHL_Summe_Passiv_Konten As Double
    Public GDou_BILANZKENNZAHL_altes_Kapital As Double
    Public GDou_Buchungsjahr_Datum_Beginn As Double
    Public GDou_Buchungsjahr_Datum_Ende As Double

    Public GDou_BILANZKENNZAHL_neues_Kapital As Double
    Public GDou_BILANZKENNZAHL_neuer_Gewinn As Double
    Public GDou_BILANZKENNZAHL_Ertrag As Double
    Public GDou_BILANZKENNZAHL_Aufwand As Double

    Public GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital As Double
    Public GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital As Double

    Public GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen As Double
    Public GDou_BILANZKENNZAHL_Summe_langfr_Forderungen As Double

    Public GDou_BILANZKENNZAHL_Summe_Bankkonten As Double
    Public GDou_BILANZKENNZAHL_Summe_Kassenkonten As Double
    Public GDou_BILANZKENNZAHL_Summe_Umsatzerlöse As Double
    Public GDou_BILANZKENNZAHL_Summe_Materialeinsatz As Double
    Public GDou_BILANZKENNZAHL_Summe_Personalkosten As Double
    Public GDou_BILANZKENNZAHL_Summe_AFA As Double
    Public GDou_BILANZKENNZAHL_Summe_sonst_betr_Aufwendungen As Double
    Public GDou_BILANZKENNZAHL_Summe_Zinsaufwendungen As Double

    Public GDou_BILANZKENNZAHL_Summe_Gewinn_Verlust As Double
#End Region


    Public GInt_Koordinaten_SystemKonto_EigenKapital_Zeile As Integer
    Public GInt_Koordinaten_SystemKonto_EigenKapital_Klasse As Integer
    Public GInt_Koordinaten_SystemKonto_EBK_Zeile As Integer
    Public GInt_Koordinaten_SystemKonto_EBK_Klasse As Integer
    Public GInt_Koordinaten_SystemKonto_GuV_Zeile As Integer
    Public GInt_Koordinaten_SystemKonto_GuV_Klasse As Integer

    Public GInt_Koordinaten_SBK1 As Integer
    Public GInt_Koordinaten_SBK2 As Integer

    Public GStr_SBK_EBK_pfad As String
    Public GStr_SBK_EBK_jahr As String
    Public GInt_Buchungsart_Max As Integer
    Public GInt_Buchungsart_Ist As Integer
    Public GInt_Monat As Integer
    Public GInt_Quartal As Integer
    Public GInt_MonatQuartal_Wahlart As Integer

    Public GInt_Monat_von As Integer
    Public GInt_Monat_bis As Integer

    Public GBoo_Meldung As Boolean
    Public GBoo_Mdiform_geladen As Boolean


    Public GStr_SystemKonto_EBK As String
    Public GStr_SystemKonto_GUV As String
    Public GStr_SystemKonto_EigenKapital As String
    Public GStr_SystemKonto_SBK As String
    Public GBoo_Fenster_Ansicht_Eröffnungsbilanz_buchen As Boolean
    Public GInt_Fenster_Ansicht_Auf_einen_Blick As Integer
    Public GBoo_Budget_auflisten As Boolean
    Public GInt_Pos_Nummerierung As Integer

    Public VT_letzte_Buchungen(16) As TYPE_DEF_LAST
    Public GT_Tageswerte(372) As TYPE_DEF_TAGESWERTE


    Public T_Grafik(372) As TYPE_DEF_Grafik

    'für Eröffnungsbilanzliste
    Public GStr_Datum As String
    Public GStr_ZwiBilanz_Ort As String
    Public GStr_ZwiBilanz_AbschlussVermerk As String
    Public GDou_ZwiBilanz_Datum As Double

    Public GStr_ZwiBilanz_Datum As String
    Public GStr_Jahre(GCInt_Max_Jahre) As String


    ''' <summary>
    ''' This constant also sizes GT_MonatssummenListe and GStr_Jahre declared above it. Both arrays
    ''' hold 251 entries.
    ''' </summary>
    Public Const GCInt_Max_Jahre As Integer = 250

    Public GBoo_Offen_Aktien_Kurseverwaltung As Boolean = False

    ''' <summary>
    ''' This is taken from Help once, when the module is initialized.
    ''' </summary>
    Public GDat_Standard_DauerbuchungsEnde As Date = Help.GDat_Standard_DauerbuchungsEnde
    Public GStr_Kurzkontenplan_Konto_Suche As String = ""
End Module
