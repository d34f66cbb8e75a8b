Imports FIMANFassade

Partial Module FIBU_Modul

#Region "Buchen"
    Public Function BUCHEN(LStr_aktuelles_Jahr As String,
                           LInt_NR As Integer,
                           LStr_Art As String,
                           LInt_BuchungsArt As Integer,
                           LInt_Buchungsquelle As Integer,
                           LBoo_last_Anzeige As Boolean,
                           LBoo_SPLITTING As Boolean,
                           LInt_Koordinate_Klasse1 As Integer,
                           LInt_Koordinate_Zeile1 As Integer,
                           LInt_Koordinate_Klasse2 As Integer,
                           LInt_Koordinate_Zeile2 As Integer,
                           LDou_buchen_Betrag As Double, journal As FIMANJournal) As Integer
        Try
            'Kontoauszug soll/haben
            Dim LStr_Soll_Einzelbuchung As String
            Dim LStr_Haben_Einzelbuchung As String
            Dim LStr_Beleg As String
            Dim LStr_Datum As String
            Dim LDou_MDou_Betrag As Double
            Dim LStr_Text1 As String
            Dim LStr_Text2 As String
            Dim LStr_Text3 As String
            Dim LStr_Waehrung As String
            'Kontoauszug soll/haben
            Dim LStr_Soll_Ausgleich As String
            Dim LStr_Haben_Ausgleich As String

            LStr_Soll_Einzelbuchung = journal.SollKontoEinzelbuchung_Erstellung
            LStr_Haben_Einzelbuchung = journal.HabenKontoEinzelbuchung_Erstellung
            LStr_Soll_Ausgleich = journal.SollKontoEinzelbuchung_Ausgleich
            LStr_Haben_Ausgleich = journal.HabenKontoEinzelbuchung_Ausgleich
            'Buchen SOLL
            Dim LInt_ID_Soll As Integer
            Dim LInt_ID_Haben As Integer
            Dim LStr_Soll_Konto_Buchen As String
            Dim LFIMANKontoauszug_Buchung As New FIMANKontoauszug

            ' At this point journal.ID is still the incoming value. It is corrected after the
            ' journal is saved.
            LFIMANKontoauszug_Buchung.JournalID = journal.ID
            LFIMANKontoauszug_Buchung.Buchungsjahr = journal.BUCHUNGSJAHR
            LFIMANKontoauszug_Buchung.Art = LStr_Art
            LFIMANKontoauszug_Buchung.Buchungsquelle = LInt_Buchungsquelle

            'Buchungshilfsfelder
            GStr_Datum = journal.Datum.ToShortDateString
            MStr_Beleg = journal.Beleg
            ' Texts are cut with LeftS to 40 for both the statement rows and the journal, so both
            ' hold the same text.
            LStr_Text1 = LeftS(journal.Text1, 40)
            LStr_Text2 = LeftS(journal.Text2, 40)
            LStr_Text3 = LeftS(journal.Text3, 40)

            LFIMANKontoauszug_Buchung.Beleg = journal.Beleg
            ' Passing the date through ToShortDateString and CDate drops the time of day, so the
            ' row carries midnight of the posting day. This assumes the same culture for
            ' formatting and parsing.
            LFIMANKontoauszug_Buchung.Datum = CDate(journal.Datum.ToShortDateString)
            LDou_MDou_Betrag = journal.BetragEinzelbuchung
            LFIMANKontoauszug_Buchung.Text1 = LeftS(journal.Text1, 40)
            LFIMANKontoauszug_Buchung.Text2 = LeftS(journal.Text2, 40)
            LFIMANKontoauszug_Buchung.Text3 = LeftS(journal.Text3, 40)
            LFIMANKontoauszug_Buchung.Text4 = ""
            LFIMANKontoauszug_Buchung.Text5 = ""
            LFIMANKontoauszug_Buchung.Text6 = ""

            LFIMANKontoauszug_Buchung.Gegenkonto = LStr_Haben_Einzelbuchung

            LFIMANKontoauszug_Buchung.BetragSEinzelbuchung = journal.BetragEinzelbuchung
            LFIMANKontoauszug_Buchung.BetragHEinzelbuchung = 0.0

            LFIMANKontoauszug_Buchung.Soll1Doppelbuchung = journal.SollKonto1Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll2Doppelbuchung = journal.SollKonto2Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll3Doppelbuchung = journal.SollKonto3Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll4Doppelbuchung = journal.SollKonto4Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll5Doppelbuchung = journal.SollKonto5Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll6Doppelbuchung = journal.SollKonto6Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll7Doppelbuchung = journal.SollKonto7Doppelbuchung
            LFIMANKontoauszug_Buchung.Soll8Doppelbuchung = journal.SollKonto8Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben1Doppelbuchung = journal.HabenKonto1Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben2Doppelbuchung = journal.HabenKonto2Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben3Doppelbuchung = journal.HabenKonto3Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben4Doppelbuchung = journal.HabenKonto4Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben5Doppelbuchung = journal.HabenKonto5Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben6Doppelbuchung = journal.HabenKonto6Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben7Doppelbuchung = journal.HabenKonto7Doppelbuchung
            LFIMANKontoauszug_Buchung.Haben8Doppelbuchung = journal.HabenKonto8Doppelbuchung

            LFIMANKontoauszug_Buchung.BetragSoll1Doppelbuchung = journal.BetragSoll1Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll2Doppelbuchung = journal.BetragSoll2Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll3Doppelbuchung = journal.BetragSoll3Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll4Doppelbuchung = journal.BetragSoll4Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll5Doppelbuchung = journal.BetragSoll5Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll6Doppelbuchung = journal.BetragSoll6Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll7Doppelbuchung = journal.BetragSoll7Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragSoll8Doppelbuchung = journal.BetragSoll8Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben1Doppelbuchung = journal.BetragHaben1Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben2Doppelbuchung = journal.BetragHaben2Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben3Doppelbuchung = journal.BetragHaben3Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben4Doppelbuchung = journal.BetragHaben4Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben5Doppelbuchung = journal.BetragHaben5Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben6Doppelbuchung = journal.BetragHaben6Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben7Doppelbuchung = journal.BetragHaben7Doppelbuchung
            LFIMANKontoauszug_Buchung.BetragHaben8Doppelbuchung = journal.BetragHaben8Doppelbuchung

            ' Kontrolle starts False for every new statement row.
            LFIMANKontoauszug_Buchung.Splitting = LBoo_SPLITTING
            LFIMANKontoauszug_Buchung.Kontrolle = False

            LFIMANKontoauszug_Buchung.Waehrung = journal.Waehrung

            'Buchung der SOLL Nummer in HABEN und HABEN Nummer in SOLL
            Dim LStr_SollKontonummer_old As String
            Dim LStr_HabenKontonummer_old As String

            ' The original account numbers are kept so the credit row can name the debit account
            ' as its counter account.
            LStr_SollKontonummer_old = journal.SollKontoEinzelbuchung_Erstellung
            LStr_HabenKontonummer_old = journal.HabenKontoEinzelbuchung_Erstellung

            LFIMANKontoauszug_Buchung.Kontonummer = journal.SollKontoEinzelbuchung_Erstellung
            LFIMANKontoauszug_Buchung.Gegenkonto = journal.HabenKontoEinzelbuchung_Erstellung

            BuchenSave(LFIMANKontoauszug_Buchung)
            journal.SOLLNR = LFIMANKontoauszug_Buchung.ID
            ' The same statement object is reused for the credit row, and BuchenSave leaves the
            ' new ID on that object. The debit ID must be read here, before the second save
            ' replaces it.
            LInt_ID_Soll = LFIMANKontoauszug_Buchung.ID

            'Buchen HABEN
            LFIMANKontoauszug_Buchung.Kontonummer = journal.HabenKontoEinzelbuchung_Erstellung
            LFIMANKontoauszug_Buchung.Gegenkonto = journal.SollKontoEinzelbuchung_Erstellung
            LFIMANKontoauszug_Buchung.Gegenkonto = LStr_SollKontonummer_old
            LFIMANKontoauszug_Buchung.BetragSEinzelbuchung = 0.0
            LFIMANKontoauszug_Buchung.BetragHEinzelbuchung = journal.BetragEinzelbuchung
            BuchenSave(LFIMANKontoauszug_Buchung)
            journal.HABENNR = LFIMANKontoauszug_Buchung.ID
            LInt_ID_Haben = LFIMANKontoauszug_Buchung.ID

            'Hilfsfeldinhalte setzen
            MStr_Soll_Konto1 = journal.SollKonto1Doppelbuchung
            MStr_Soll_Konto2 = journal.SollKonto2Doppelbuchung
            MStr_Soll_Konto3 = journal.SollKonto3Doppelbuchung
            MStr_Soll_Konto4 = journal.SollKonto4Doppelbuchung
            MStr_Soll_Konto5 = journal.SollKonto5Doppelbuchung
            MStr_Soll_Konto6 = journal.SollKonto6Doppelbuchung
            MStr_Soll_Konto7 = journal.SollKonto7Doppelbuchung
            MStr_Soll_Konto8 = journal.SollKonto8Doppelbuchung

            MStr_Haben_Konto1 = journal.HabenKonto1Doppelbuchung
            MStr_Haben_Konto2 = journal.HabenKonto2Doppelbuchung
            MStr_Haben_Konto3 = journal.HabenKonto3Doppelbuchung
            MStr_Haben_Konto4 = journal.HabenKonto4Doppelbuchung
            MStr_Haben_Konto5 = journal.HabenKonto5Doppelbuchung
            MStr_Haben_Konto6 = journal.HabenKonto6Doppelbuchung
            MStr_Haben_Konto7 = journal.HabenKonto7Doppelbuchung
            MStr_Haben_Konto8 = journal.HabenKonto8Doppelbuchung

            MDou_Betrag_Soll1 = journal.BetragSoll1Doppelbuchung
            MDou_Betrag_Soll2 = journal.BetragSoll2Doppelbuchung
            MDou_Betrag_Soll3 = journal.BetragSoll3Doppelbuchung
            MDou_Betrag_Soll4 = journal.BetragSoll4Doppelbuchung
            MDou_Betrag_Soll5 = journal.BetragSoll5Doppelbuchung
            MDou_Betrag_Soll6 = journal.BetragSoll6Doppelbuchung
            MDou_Betrag_Soll7 = journal.BetragSoll7Doppelbuchung
            MDou_Betrag_Soll8 = journal.BetragSoll8Doppelbuchung

            MDou_Betrag_Haben1 = journal.BetragHaben1Doppelbuchung
            MDou_Betrag_Haben2 = journal.BetragHaben2Doppelbuchung
            MDou_Betrag_Haben3 = journal.BetragHaben3Doppelbuchung
            MDou_Betrag_Haben4 = journal.BetragHaben4Doppelbuchung
            MDou_Betrag_Haben5 = journal.BetragHaben5Doppelbuchung
            MDou_Betrag_Haben6 = journal.BetragHaben6Doppelbuchung
            MDou_Betrag_Haben7 = journal.BetragHaben7Doppelbuchung
            MDou_Betrag_Haben8 = journal.BetragHaben8Doppelbuchung

            Dim LBoo_Steuerrelevanz As Boolean
            Dim LStr_SteuerrelevanzKategorie As String
            Dim LInt_Adresse_Schluessel As Integer
            Dim LStr_Waehrung_alt As String

            LBoo_Steuerrelevanz = journal.Steuerrelevanz
            LStr_SteuerrelevanzKategorie = journal.SteuerrelevanzKategorie
            LInt_Adresse_Schluessel = journal.Adresse_Schluessel
            LStr_Waehrung_alt = journal.Waehrung

            'ab hier Buchung
            journal.ID = JournalSave(LInt_ID_Soll,
                                     LInt_ID_Haben,
                                     MStr_Beleg,
                                     GStr_Datum,
                                     LStr_Soll_Einzelbuchung,
                                     LStr_Haben_Einzelbuchung,
                                     LStr_Soll_Ausgleich,
                                     LStr_Haben_Ausgleich,
                                     LDou_MDou_Betrag,
                                     LStr_Text1,
                                     LStr_Text2,
                                     LStr_Text3,
                                     LBoo_SPLITTING,
                                     False,
                                     0,
                                     0,
                                     0,
                                     0,
                                     LInt_BuchungsArt, LInt_Buchungsquelle,
                                     MStr_Soll_Konto1,
                                     MStr_Soll_Konto2,
                                     MStr_Soll_Konto3,
                                     MStr_Soll_Konto4,
                                     MStr_Soll_Konto5,
                                     MStr_Soll_Konto6,
                                     MStr_Soll_Konto7,
                                     MStr_Soll_Konto8,
                                     MStr_Haben_Konto1,
                                     MStr_Haben_Konto2,
                                     MStr_Haben_Konto3,
                                     MStr_Haben_Konto4,
                                     MStr_Haben_Konto5,
                                     MStr_Haben_Konto6,
                                     MStr_Haben_Konto7,
                                     MStr_Haben_Konto8,
                                     MDou_Betrag_Soll1,
                                     MDou_Betrag_Soll2,
                                     MDou_Betrag_Soll3,
                                     MDou_Betrag_Soll4,
                                     MDou_Betrag_Soll5,
                                     MDou_Betrag_Soll6,
                                     MDou_Betrag_Soll7,
                                     MDou_Betrag_Soll8,
                                     MDou_Betrag_Haben1,
                                     MDou_Betrag_Haben2,
                                     MDou_Betrag_Haben3,
                                     MDou_Betrag_Haben4,
                                     MDou_Betrag_Haben5,
                                     MDou_Betrag_Haben6,
                                     MDou_Betrag_Haben7,
                                     MDou_Betrag_Haben8,
                                     LStr_Waehrung_alt,
                                     LInt_Adresse_Schluessel,
                                     LBoo_Steuerrelevanz,
                                     LStr_SteuerrelevanzKategorie)

            ' The statement rows were saved with the journal ID held before JournalSave ran,
            ' because the journal needs SOLLNR and HABENNR first. These two calls rewrite each row
            ' to the new journal ID. The same object is passed for both, so the info line shows
            ' the shared date, document and text.
            Kontoauszug_JournalID_anpassen(journal.ID, journal.SOLLNR, LFIMANKontoauszug_Buchung)
            Kontoauszug_JournalID_anpassen(journal.ID, journal.HABENNR, LFIMANKontoauszug_Buchung)

            ' The balance list is updated only when the journal amount is not zero. The amount
            ' added to the totals is LDou_buchen_Betrag, not the journal amount.
            If LDou_MDou_Betrag <> 0 Then
                'Kontoklasse 1 als SQL speichern
                If LInt_Koordinate_Zeile1 >= 0 And LInt_Koordinate_Klasse1 >= 0 Then
                    If Not IsNothing(FIMANKontenplan.KontoDB(LInt_Koordinate_Zeile1, LInt_Koordinate_Klasse1)) Then
                        If FIMANKontenplan.KontoDB(LInt_Koordinate_Zeile1, LInt_Koordinate_Klasse1).Konto_belegt = 1 Then
                            ' Side 1 adds to the debit total of the first class.
                            Buchen2(LStr_aktuelles_Jahr, LDou_buchen_Betrag, LInt_Koordinate_Klasse1, LInt_Koordinate_Zeile1, 1, GSQLServer)
                        End If
                    Else
                        ' A missing chart entry only produces a warning. The journal and statement
                        ' rows stay booked.
                        Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Koordinate_Zeile1.ToString() & " / Klasse:" & LInt_Koordinate_Klasse1.ToString() & " ) kann nicht gelesen werden.", "", False)
                    End If
                End If


                'Kontoklasse 2 als SQL speichern
                If LInt_Koordinate_Zeile2 >= 0 And LInt_Koordinate_Klasse2 >= 0 Then

                    If Not IsNothing(FIMANKontenplan.KontoDB(LInt_Koordinate_Zeile2, LInt_Koordinate_Klasse2)) Then
                        If FIMANKontenplan.KontoDB(LInt_Koordinate_Zeile2, LInt_Koordinate_Klasse2).Konto_belegt = 1 Then
                            ' Side 2 adds to the credit total of the second class.
                            Buchen2(LStr_aktuelles_Jahr, LDou_buchen_Betrag, LInt_Koordinate_Klasse2, LInt_Koordinate_Zeile2, 2, GSQLServer)
                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Koordinate_Zeile2.ToString() & " / Klasse:" & LInt_Koordinate_Klasse2.ToString() & " ) kann nicht gelesen werden.", "", False)
                    End If
                End If
            End If

            ' The journal ID is returned only when every step ran. After an exception the result
            ' is 0, and rows already saved are not undone here.
            BUCHEN = journal.ID

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BUCHEN", ex, ex.Message, True, True, False)
        End Try
    End Function

    ''' <summary>
    ''' Sets the journal ID on the statement row given by LInt_KoID. A False result or an exception
    ''' is reported to the user and not passed on, so BUCHEN continues either way.
    ''' </summary>
    Private Sub Kontoauszug_JournalID_anpassen(LInt_JournalID As Integer, LInt_KoID As Integer, KontoGebucht As FIMANKontoauszug)
        Dim LStr_Fehler As String
        Try
            Dim LBoo_AkutallisiereKonto As Boolean = KontoGebucht.ChangeJournalID(LInt_JournalID, LInt_KoID, GSQLServer, GMandant)
            If LBoo_AkutallisiereKonto Then
                Info_Zeile("INFO", "Konto geschrieben:" & KontoGebucht.Datum.ToShortDateString & " " & KontoGebucht.Beleg & " " & KontoGebucht.Text1, "", False)
            Else
                LStr_Fehler = "Fehler beim Konto speichern." & KontoGebucht.Datum.ToShortDateString & " " & KontoGebucht.Beleg & " " & KontoGebucht.Text1
                Fehler.Anzeige("Konto speichern", "Kontoauszug_JournalID_anpassen", LStr_Fehler, True, True, False)
            End If
        Catch ex As Exception
            LStr_Fehler = "Fehler beim Konto speichern." & KontoGebucht.Datum.ToShortDateString & " " & KontoGebucht.Beleg & " " & KontoGebucht.Text1
            Fehler.Anzeige("Konto speichern", "Kontoauszug_JournalID_anpassen", LStr_Fehler, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Posts the entry through the overload without the ListView, then optionally refreshes the
    ''' recent-postings list. The refresh also runs when the posting returned 0.
    ''' </summary>
    Public Function BUCHEN(LStr_aktuelles_Jahr As String,
                           LInt_NR As Integer,
                           LStr_Art As String,
                           LInt_Buchungsart As Integer,
                           LInt_Buchungsquelle As Integer,
                           LBoo_last_Anzeige As Boolean,
                           LBoo_SPLITTING As Boolean,
                           LInt_Koordinate_Klasse1 As Integer,
                           LInt_Koordinate_Zeile1 As Integer,
                           LInt_Koordinate_Klasse2 As Integer,
                           LInt_Koordinate_Zeile2 As Integer,
                           LDou_buchen_Betrag As Double,
                           LvLetzteBuchungen As ListView, journal As FIMANJournal) As Integer

        BUCHEN = 0

        Try
            ' This call passes thirteen arguments, so it resolves to the other overload and not to
            ' itself.
            BUCHEN = BUCHEN(LStr_aktuelles_Jahr, LInt_NR, LStr_Art, LInt_Buchungsart, LInt_Buchungsquelle, LBoo_last_Anzeige, LBoo_SPLITTING, LInt_Koordinate_Klasse1, LInt_Koordinate_Zeile1, LInt_Koordinate_Klasse2, LInt_Koordinate_Zeile2, LDou_buchen_Betrag, journal)

            If LBoo_last_Anzeige Then
                Call lastbuchen_loeschen()
                ' Slot 14 is filled only after lastbuchen_loeschen has run.
                VT_letzte_Buchungen(14).BETRAG = zahlformat(journal.BetragEinzelbuchung, 1, True, False, 2)
                VT_letzte_Buchungen(14).BELEG = journal.Beleg
                VT_letzte_Buchungen(14).SOLL = journal.SollKontoEinzelbuchung_Erstellung
                VT_letzte_Buchungen(14).HABEN = journal.HabenKontoEinzelbuchung_Erstellung
                VT_letzte_Buchungen(14).TEXT = LeftS(journal.Text1, 40)
                VT_letzte_Buchungen(14).DATUM = journal.Datum.ToShortDateString
                ' The list is then reloaded from the database for the given year.
                Call Lastbuchen_List(LStr_aktuelles_Jahr, LvLetzteBuchungen, GSQLServer)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BUCHEN3", ex, ex.Message, True, True, False)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Writes one statement row. On success the new ID is left on the object and returned. On
    ''' failure an error is shown and 0 is returned. BUCHEN reads Konto.ID rather than the return
    ''' value.
    ''' </summary>
    Public Function BuchenSave(Konto As FIMANKontoauszug) As Long
        Dim LStr_Fehler As String
        Dim LInt_SollID As Long = 0
        If Konto.Add(GSQLServer, GMandant) > 0 Then
            LInt_SollID = Konto.ID
            Info_Zeile("INFO", "Konto geschrieben:" & Konto.Datum.ToShortDateString & " " & Konto.Beleg & " " & Konto.Text1, "", False)
        Else
            LStr_Fehler = "Fehler beim Konto speichern." & Konto.Datum.ToShortDateString & " " & Konto.Beleg & " " & Konto.Text1
            Fehler.Anzeige("Konto speichern", "BuchenSaveSQL", LStr_Fehler, True, True, False)
        End If
        Return LInt_SollID
    End Function
#Region "SaldenListe Buchen "
    ''' <summary>
    ''' Adds the amount to one side of a balance-list line and writes the recomputed totals back to
    ''' the chart. If SaldenListe_Summen_ermitteln returns False, or the side is neither 1 nor 2,
    ''' nothing is added. The balances are still recomputed and written from whatever
    ''' T_SaldenListe_Saldo holds at that moment.
    ''' </summary>
    Public Sub Buchen2(LStr_aktuelles_Jahr As String, LDou_buchen_betrag As Double, ByVal LInt_Klasse As Integer, ByVal LInt_Zeile As Integer, LInt_SollHaben_Seite As Integer, ByVal LSQLServer As SQLDatenbank)
        'Ausführen der Buchung auf die SQL DB
        Try
            If SaldenListe_Summen_ermitteln(LStr_aktuelles_Jahr, LInt_Zeile, LInt_Klasse) = True Then
                If LInt_SollHaben_Seite = 1 Then
                    T_SaldenListe_Saldo.SUMME_SOLL = T_SaldenListe_Saldo.SUMME_SOLL + LDou_buchen_betrag
                ElseIf LInt_SollHaben_Seite = 2 Then
                    T_SaldenListe_Saldo.SUMME_HABEN = T_SaldenListe_Saldo.SUMME_HABEN + LDou_buchen_betrag
                End If
            End If

            ' The balance is derived after the addition so that the written totals and balances
            ' agree.
            Call RelSaldenbildung()

            ' Both totals are copied onto the chart entry before KontenplanDatenbank_aendern is
            ' called for that line.
            FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = T_SaldenListe_Saldo.SUMME_HABEN
            FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = T_SaldenListe_Saldo.SUMME_SOLL

            If Not KontenplanDatenbank_aendern(LStr_aktuelles_Jahr, LInt_Zeile, LInt_Klasse, LSQLServer) Then
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen2", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the net of the two totals on one side. Both balances are never negative, and at most
    ''' one is non-zero. Example: debit 500 and credit 320 give a debit balance of 180 and a credit
    ''' balance of 0. Debit 100 and credit 250 give a credit balance of 150.
    ''' </summary>
    Public Sub RelSaldenbildung()
        GDou_Summe_Soll = T_SaldenListe_Saldo.SUMME_SOLL
        GDou_Summe_Haben = T_SaldenListe_Saldo.SUMME_HABEN

        ' Equal totals take this branch and yield zero on both sides.
        If GDou_Summe_Soll >= GDou_Summe_Haben Then
            T_SaldenListe_Saldo.SALDO_SOLL = GDou_Summe_Soll - GDou_Summe_Haben
            T_SaldenListe_Saldo.SALDO_HABEN = 0
        Else
            T_SaldenListe_Saldo.SALDO_SOLL = 0
            T_SaldenListe_Saldo.SALDO_HABEN = GDou_Summe_Haben - GDou_Summe_Soll
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Reports a failed write but still returns journal.ID.
    ''' </summary>
    Public Function JournalSave(journal As FIMANJournal) As Integer
        Dim LStr_Fehler As String
        If Journal_Buchung_durchfuehren(journal) = 0 Then
            LStr_Fehler = "Fehler beim Journal speichern." & journal.Datum.ToShortDateString & " " & journal.Beleg & " " & journal.Text1
            Fehler.Anzeige("Journal speichern", "JournalSave", LStr_Fehler, True, True, False)
        End If
        Return journal.ID
    End Function
    Public Function JournalSave(LInt_Nummer_Soll As Integer,
                                LInt_Nummer_Haben As Integer,
                                LStr_Beleg As String,
                                LStr_Datum As String,
                                LStr_Soll_Erstellung As String,
                                LStr_Haben_Erstellung As String,
                                LStr_Soll_Ausgleich As String,
                                LStr_Haben_Ausgleich As String,
                                LDou_Betrag As Double,
                                LStr_Text1 As String,
                                LStr_Text2 As String,
                                LStr_Text3 As String,
                                LBoo_Splitting As Boolean,
                                LBoo_Kontrolle As Boolean,
                                LInt_Index1 As Integer,
                                LInt_Index2 As Integer,
                                LDou_Index3 As Double,
                                LDou_Index4 As Double,
                                LInt_BuchungsArt As Integer,
                                LInt_Buchungsquelle As Integer,
                                LStr_Soll1 As String,
                                LStr_Soll2 As String,
                                LStr_Soll3 As String,
                                LStr_Soll4 As String,
                                LStr_Soll5 As String,
                                LStr_Soll6 As String,
                                LStr_Soll7 As String,
                                LStr_Soll8 As String,
                                LStr_Haben1 As String,
                                LStr_Haben2 As String,
                                LStr_Haben3 As String,
                                LStr_Haben4 As String,
                                LStr_Haben5 As String,
                                LStr_Haben6 As String,
                                LStr_Haben7 As String,
                                LStr_Haben8 As String,
                                LDou_MDou_Betrag_Soll1 As Double,
                                LDou_MDou_Betrag_Soll2 As Double,
                                LDou_MDou_Betrag_Soll3 As Double,
                                LDou_MDou_Betrag_Soll4 As Double,
                                LDou_MDou_Betrag_Soll5 As Double,
                                LDou_MDou_Betrag_Soll6 As Double,
                                LDou_MDou_Betrag_Soll7 As Double,
                                LDou_MDou_Betrag_Soll8 As Double,
                                LDou_MDou_Betrag_Haben1 As Double,
                                LDou_MDou_Betrag_Haben2 As Double,
                                LDou_MDou_Betrag_Haben3 As Double,
                                LDou_MDou_Betrag_Haben4 As Double,
                                LDou_MDou_Betrag_Haben5 As Double,
                                LDou_MDou_Betrag_Haben6 As Double,
                                LDou_MDou_Betrag_Haben7 As Double,
                                LDou_MDou_Betrag_Haben8 As Double,
                                LStr_Waehrung As String,
                                LInt_Adresse_Schluessel As Integer,
                                LBoo_Steuerrelevanz As Boolean,
                                LStr_SteuerrelevanzKategorie As String) As Integer

        Dim LFIMANJournal As New FIMANJournal

        Try

            LFIMANJournal.SOLLNR = LInt_Nummer_Soll
            LFIMANJournal.HABENNR = LInt_Nummer_Haben
            LFIMANJournal.Beleg = LStr_Beleg
            ' LStr_Datum must be a date string that CDate can read under the current culture.
            ' Otherwise the catch reports the error before any journal is saved.
            LFIMANJournal.Datum = CDate(LStr_Datum)
            LFIMANJournal.SollKontoEinzelbuchung_Erstellung = LStr_Soll_Erstellung
            LFIMANJournal.HabenKontoEinzelbuchung_Erstellung = LStr_Haben_Erstellung
            LFIMANJournal.SollKontoEinzelbuchung_Ausgleich = LStr_Soll_Ausgleich
            LFIMANJournal.HabenKontoEinzelbuchung_Ausgleich = LStr_Haben_Ausgleich
            LFIMANJournal.BetragEinzelbuchung = LDou_Betrag
            LFIMANJournal.Text1 = LStr_Text1
            LFIMANJournal.Text2 = LStr_Text2
            LFIMANJournal.Text3 = LStr_Text3
            LFIMANJournal.Text4 = ""
            LFIMANJournal.Text5 = ""
            LFIMANJournal.Text6 = ""
            LFIMANJournal.Splitting = LBoo_Splitting
            LFIMANJournal.Kontrolle = LBoo_Kontrolle
            LFIMANJournal.Index1 = LInt_Index1
            LFIMANJournal.Index2 = LInt_Index2
            LFIMANJournal.Index3 = LDou_Index3
            LFIMANJournal.Index4 = LDou_Index4
            LFIMANJournal.SollKonto1Doppelbuchung = LStr_Soll1
            LFIMANJournal.SollKonto2Doppelbuchung = LStr_Soll2
            LFIMANJournal.SollKonto3Doppelbuchung = LStr_Soll3
            LFIMANJournal.SollKonto4Doppelbuchung = LStr_Soll4
            LFIMANJournal.SollKonto5Doppelbuchung = LStr_Soll5
            LFIMANJournal.SollKonto6Doppelbuchung = LStr_Soll6
            LFIMANJournal.SollKonto7Doppelbuchung = LStr_Soll7
            LFIMANJournal.SollKonto8Doppelbuchung = LStr_Soll8
            LFIMANJournal.HabenKonto1Doppelbuchung = LStr_Haben1
            LFIMANJournal.HabenKonto2Doppelbuchung = LStr_Haben2
            LFIMANJournal.HabenKonto3Doppelbuchung = LStr_Haben3
            LFIMANJournal.HabenKonto4Doppelbuchung = LStr_Haben4
            LFIMANJournal.HabenKonto5Doppelbuchung = LStr_Haben5
            LFIMANJournal.HabenKonto6Doppelbuchung = LStr_Haben6
            LFIMANJournal.HabenKonto7Doppelbuchung = LStr_Haben7
            LFIMANJournal.HabenKonto8Doppelbuchung = LStr_Haben8
            LFIMANJournal.BetragSoll1Doppelbuchung = LDou_MDou_Betrag_Soll1
            LFIMANJournal.BetragSoll2Doppelbuchung = LDou_MDou_Betrag_Soll2
            LFIMANJournal.BetragSoll3Doppelbuchung = LDou_MDou_Betrag_Soll3
            LFIMANJournal.BetragSoll4Doppelbuchung = LDou_MDou_Betrag_Soll4
            LFIMANJournal.BetragSoll4Doppelbuchung = LDou_MDou_Betrag_Soll4
            LFIMANJournal.BetragSoll5Doppelbuchung = LDou_MDou_Betrag_Soll5
            LFIMANJournal.BetragSoll6Doppelbuchung = LDou_MDou_Betrag_Soll6
            LFIMANJournal.BetragSoll7Doppelbuchung = LDou_MDou_Betrag_Soll7
            LFIMANJournal.BetragSoll8Doppelbuchung = LDou_MDou_Betrag_Soll8
            LFIMANJournal.BetragHaben1Doppelbuchung = LDou_MDou_Betrag_Haben1
            LFIMANJournal.BetragHaben2Doppelbuchung = LDou_MDou_Betrag_Haben2
            LFIMANJournal.BetragHaben3Doppelbuchung = LDou_MDou_Betrag_Haben3
            LFIMANJournal.BetragHaben4Doppelbuchung = LDou_MDou_Betrag_Haben4
            LFIMANJournal.BetragHaben5Doppelbuchung = LDou_MDou_Betrag_Haben5
            LFIMANJournal.BetragHaben6Doppelbuchung = LDou_MDou_Betrag_Haben6
            LFIMANJournal.BetragHaben7Doppelbuchung = LDou_MDou_Betrag_Haben7
            LFIMANJournal.BetragHaben8Doppelbuchung = LDou_MDou_Betrag_Haben8
            ' The booking year comes from GStr_BuchungsJahr, not from any argument.
            LFIMANJournal.BUCHUNGSJAHR = GStr_BuchungsJahr
            LFIMANJournal.Waehrung = LStr_Waehrung
            LFIMANJournal.Adresse_Schluessel = LInt_Adresse_Schluessel
            LFIMANJournal.Buchart = LInt_BuchungsArt
            LFIMANJournal.Buchungsquelle = LInt_Buchungsquelle
            LFIMANJournal.Steuerrelevanz = LBoo_Steuerrelevanz
            LFIMANJournal.SteuerrelevanzKategorie = LStr_SteuerrelevanzKategorie

            LFIMANJournal.ID = JournalSave(LFIMANJournal)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "JournalSave", ex, ex.Message, True, True, False)
        End Try
        JournalSave = LFIMANJournal.ID
    End Function

    ''' <summary>
    ''' Reads the most recent journal entry for the year. The object is returned after the warning
    ''' even when the read fails.
    ''' </summary>
    Public Function LastBuchung(LStr_aktuelles_Jahr As String, ByVal LSQLServer As SQLDatenbank) As FIMANJournal

        Dim LJournal As New FIMANJournal

        If Not LJournal.ReadLastBuchung(LSQLServer, GMandant, LStr_aktuelles_Jahr) Then
            Agenten_Speak("Fehler", "Die letzte Buchung konnte nicht gelesen werden", True, True, AgentenSpeakIcons.Warning)
        End If

        LastBuchung = LJournal
    End Function

#Region "Lastbuchen"
    Public Sub Lastbuchen_Datum_List(LStr_aktuelles_Jahr As String, LDat_Datum As Date, LvLetzteBuchungen As ListView, ByVal LSQLServer As SQLDatenbank)
        'Liest alle Buchungen ab dem angegebenen Datum ein

        Try
            'Die ListView leer machen
            LvLetzteBuchungen.Items.Clear()

            'Liste der letzten Buchungen
            Dim LStr_Datum As String = LDat_Datum.ToString("dd.MM.yyyy") & " 00:00:00"
            LDat_Datum = DateValue(LStr_Datum)
            Dim LList_Datum As List(Of FIMANJournal) = FIMANJournal.ReadListeLastBuchungenDatum(LStr_aktuelles_Jahr, LDat_Datum, GSQLServer, GMandant)
            If LList_Datum.Count > 0 Then
                For Each LJournal As FIMANJournal In LList_Datum
                    ' The column order here must match the ListView headers and Lastbuchen_List.
                    ' Tag keeps the journal ID as an Integer, while the first column and the
                    ' tooltip hold it as text.
                    Dim Lv_Item = New ListViewItem(LJournal.ID.ToString)
                    Lv_Item.SubItems.Add(LJournal.Beleg)
                    Lv_Item.SubItems.Add(Format(LJournal.Datum, "dd.MM"))
                    Lv_Item.SubItems.Add(Trim(LJournal.SollKontoEinzelbuchung_Erstellung))
                    Lv_Item.SubItems.Add(Trim(LJournal.HabenKontoEinzelbuchung_Erstellung))
                    Dim LStr_Betrag As String = zahlformat(LJournal.BetragEinzelbuchung, 0, False, False, 2)
                    Lv_Item.SubItems.Add(LStr_Betrag)
                    Dim lstr_Text As String = GStr_PlatzVorSpalte & Trim(LJournal.Text1)
                    Lv_Item.SubItems.Add(lstr_Text)
                    Dim LStr_Adresse As String = FIMANAdresse.Adresse_Schluessel_ID(LJournal.Adresse_Schluessel, GSQLServer, GMandant)
                    Lv_Item.SubItems.Add(LStr_Adresse)
                    ' Only entries marked Kontrolle show an X. All others leave the column empty.
                    Dim LStr_Kontrolle As String = ""
                    If LJournal.Kontrolle Then
                        LStr_Kontrolle = "X"
                    End If
                    Lv_Item.SubItems.Add(LStr_Kontrolle)
                    Lv_Item.Tag = LJournal.ID
                    Lv_Item.ToolTipText = LJournal.ID.ToString
                    LvLetzteBuchungen.Items.Add(Lv_Item)
                Next
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Lastbuchen_Datum_List", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Lastbuchen_List(LStr_aktuelles_Jahr As String, LvLetzteBuchungen As ListView, ByVal LSQLServer As SQLDatenbank)
        'Liest die letzten Buchungen ein

        'Die ListView leer machen
        LvLetzteBuchungen.Items.Clear()

        'Liste der letzten Buchungen
        Dim LList_Letzte As List(Of FIMANJournal)

        Try
            Dim LStr_Betrag As String
            Dim lstr_Text As String
            Dim LStr_Adresse As String
            LList_Letzte = FIMANJournal.ReadListeLast15Buchungen(LStr_aktuelles_Jahr, GSQLServer, GMandant)
            LvLetzteBuchungen.Items.Clear()
            ' An empty result leaves the view empty.
            If LList_Letzte.Count > 0 Then
                For Each LJournal As FIMANJournal In LList_Letzte

                    Dim Lv_Item = New ListViewItem(LJournal.ID.ToString)
                    Lv_Item.SubItems.Add(LJournal.Beleg)
                    Lv_Item.SubItems.Add(Format(LJournal.Datum, "dd.MM"))
                    Lv_Item.SubItems.Add(Trim(LJournal.SollKontoEinzelbuchung_Erstellung))
                    Lv_Item.SubItems.Add(Trim(LJournal.HabenKontoEinzelbuchung_Erstellung))
                    LStr_Betrag = zahlformat(LJournal.BetragEinzelbuchung, 0, False, LJournal.Waehrung, 2)
                    Lv_Item.SubItems.Add(LStr_Betrag)
                    lstr_Text = GStr_PlatzVorSpalte & LJournal.Text1
                    Lv_Item.SubItems.Add(Trim(lstr_Text))
                    LStr_Adresse = FIMANAdresse.Adresse_Schluessel_ID(LJournal.Adresse_Schluessel, GSQLServer, GMandant)
                    Lv_Item.SubItems.Add(LStr_Adresse)
                    Dim LStr_Kontrolle As String = ""
                    If LJournal.Kontrolle Then
                        LStr_Kontrolle = "X"
                    End If
                    Lv_Item.SubItems.Add(LStr_Kontrolle)
                    Lv_Item.Tag = LJournal.ID
                    Lv_Item.ToolTipText = LJournal.ID.ToString
                    LvLetzteBuchungen.Items.Add(Lv_Item)
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Lastbuchen_List2", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Name of a booking source (Buchungsquelle_ART), e.g. 1 gives "NormalBuchung" and an unknown
    ''' number gives "".
    ''' </summary>
    Public Function Buchungsquelle_Text(ByVal LInt_Buchungsquelle As Integer) As String
        If [Enum].IsDefined(GetType(Buchungsquelle_ART), LInt_Buchungsquelle) Then
            Return [Enum].GetName(GetType(Buchungsquelle_ART), LInt_Buchungsquelle)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Posts a split booking of up to eight soll and eight haben lines. Lines without an account or
    ''' amount are left out. The soll and haben totals must agree; the lines are then paired in
    ''' order, e.g. soll A 100 / haben B 60 and C 40 posts A/B 60 and A/C 40. Returns the number
    ''' of entries posted, 0 when the totals differ or an account is unknown.
    ''' </summary>
    Public Function Splittbuchung_buchen(LStr_Beleg As String, LStr_Datum As String,
                                         LStr_Soll() As String, LDou_Soll() As Double,
                                         LStr_Haben() As String, LDou_Haben() As Double,
                                         LStr_Text1 As String, LStr_Text2 As String, LStr_Text3 As String,
                                         LStr_Waehrung As String, LInt_Buchungsquelle As Integer,
                                         LvLetzteBuchungen As ListView) As Integer
        Dim S(7), H(7) As String
        Dim BS(7), BH(7) As Double
        Dim LInt_S, LInt_H As Integer
        For I As Integer = 0 To Math.Min(7, LStr_Soll.Length - 1)
            If Trim(LStr_Soll(I)) <> "" And LDou_Soll(I) > 0 Then S(LInt_S) = Trim(LStr_Soll(I)) : BS(LInt_S) = LDou_Soll(I) : LInt_S += 1
        Next
        For I As Integer = 0 To Math.Min(7, LStr_Haben.Length - 1)
            If Trim(LStr_Haben(I)) <> "" And LDou_Haben(I) > 0 Then H(LInt_H) = Trim(LStr_Haben(I)) : BH(LInt_H) = LDou_Haben(I) : LInt_H += 1
        Next
        If LInt_S = 0 Or LInt_H = 0 Or Math.Round(BS.Sum() - BH.Sum(), 2) <> 0 Then
            Info_Zeile("ERROR", "Soll und Haben sind nicht gleich. Daher erfolgt keine Buchung.", "", False)
            Return 0
        End If
        For Each LStr_Konto As String In S.Take(LInt_S).Concat(H.Take(LInt_H))
            If Not Kontopruefen(GStr_BuchungsJahr, LStr_Konto) Then
                Info_Zeile("ERROR", "Das Konto " & LStr_Konto & " gibt es nicht. Daher erfolgt keine Buchung.", "", False)
                Return 0
            End If
        Next
        Dim LInt_Anz As Integer = 0
        Dim LInt_iS, LInt_iH As Integer
        Dim LDou_RestS As Double = BS(0)
        Dim LDou_RestH As Double = BH(0)
        While LInt_iS < LInt_S And LInt_iH < LInt_H
            Dim LDou_Betrag As Double = Math.Round(Math.Min(LDou_RestS, LDou_RestH), 2)
            If LDou_Betrag > 0 Then
                Kontopruefen(GStr_BuchungsJahr, S(LInt_iS))
                Dim LInt_Zeile1 As Integer = GInt_Konto_Suche_Zeile
                Dim LInt_Klasse1 As Integer = GInt_Konto_Suche_Klasse
                Kontopruefen(GStr_BuchungsJahr, H(LInt_iH))
                Dim LJournal As FIMANJournal = JournalZeile(GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum, S(LInt_iS), H(LInt_iH), "", "", LDou_Betrag, LStr_Text1, LStr_Text2, LStr_Text3, True, False, 0, 0, 0, 0, 0, LInt_Buchungsquelle,
                    S(0), S(1), S(2), S(3), S(4), S(5), S(6), S(7), H(0), H(1), H(2), H(3), H(4), H(5), H(6), H(7),
                    BS(0), BS(1), BS(2), BS(3), BS(4), BS(5), BS(6), BS(7), BH(0), BH(1), BH(2), BH(3), BH(4), BH(5), BH(6), BH(7),
                    New FIMANJournal, LStr_Waehrung, 0, False, "")
                BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(GInt_Buchungsart_Ist, GInt_Sprache).Code, 0, LInt_Buchungsquelle, True, True, LInt_Klasse1, LInt_Zeile1, GInt_Konto_Suche_Klasse, GInt_Konto_Suche_Zeile, LDou_Betrag, LvLetzteBuchungen, LJournal)
                LInt_Anz += 1
            End If
            LDou_RestS -= LDou_Betrag
            LDou_RestH -= LDou_Betrag
            If LDou_RestS < 0.005 Then LInt_iS += 1 : LDou_RestS = BS(Math.Min(LInt_iS, 7))
            If LDou_RestH < 0.005 Then LInt_iH += 1 : LDou_RestH = BH(Math.Min(LInt_iH, 7))
        End While
        Return LInt_Anz
    End Function

End Module
