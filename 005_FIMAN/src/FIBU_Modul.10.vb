Imports FIMAN.Datenbank_Modul.DB_Zugriff

Partial Module FIBU_Modul

#Region "Informationen zur Verwendung des Kontenplanes"

    Public Sub WirtschaftsDatenbank_aufrufen(LvFehler As ListView)
        ' Codes above 10 leave silently, before T_Code is indexed and without the no-access
        ' message.
        If GInt_ZugangsBerechtigungs_Code_Nr > 10 Then Exit Sub
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
            Try
                Call WirtschaftsDB_aufrufen(LvFehler, False)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "WirtschaftsDatenbank_aufrufen", ex, ex.Message, True, True, False)
            End Try
        Else
            Kein_Zugriff()
        End If
    End Sub

    Public Sub Wiki_aufrufen(LvFehler As ListView)
        If GInt_ZugangsBerechtigungs_Code_Nr > 10 Then Exit Sub
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
            Try
                ' MdiParent must be set before Show so the form opens inside the main window.
                Wiki.MdiParent = Hauptmenue_MDIForm
                Wiki.WindowState = FormWindowState.Maximized
                Wiki.Show()
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Wiki_aufrufen", ex, ex.Message, True, True, False)
            End Try
        Else
            Kein_Zugriff()
        End If
    End Sub

    Public Sub Kontenplan_Komplex_aufrufen()
        ' Without the Haushaltsbuch licence the call ends before any rights check and shows no
        ' message.
        If GBoo_Lizenz_Haushaltsbuch <> True Then Exit Sub
        If GInt_ZugangsBerechtigungs_Code_Nr > 10 Then Exit Sub
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KONTENPLAN = True Then
            Kontenplan_Komplex_Verwalten.MdiParent = Hauptmenue_MDIForm
            Kontenplan_Komplex_Verwalten.WindowState = FormWindowState.Maximized
            Kontenplan_Komplex_Verwalten.Show()
        Else
            Kein_Zugriff()
        End If
        Exit Sub
    End Sub

    Public Function Kontoanzeige(LInt_Zeile As Integer, LInt_Klasse As Integer) As String
        ' True shows the short code, False the account number.
        If FIMANParameter.GBoo_KontoNummer_Anzeige_oder_Namen = True Then
            Return FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Kurzzeichen
        Else
            Kontoanzeige = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer
        End If

    End Function

    Public Function Kontoname_Langtext_Anzeige(LStr_Kontoname As String) As String
        ' On success the name is taken from the position stored in FIMANParameter's search fields.
        ' "?" marks an account not found for the current booking year.
        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Kontoname) = True Then
            Kontoname_Langtext_Anzeige = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
        Else
            Kontoname_Langtext_Anzeige = "?"
        End If
    End Function

    Public Sub Demo_kopieren()
        Demo_Laden.ShowDialog()
    End Sub

#End Region

    Public Sub konten_schliessen()
        KontoAuszug_schliessen()
        Journal_schliessen()
    End Sub

#Region "SaldenListe"

    Public Function SaldenListe_Summen_ermitteln(LStr_Buchungsjahr As String, LInt_Zeile As Integer, LInt_Klasse As Integer) As Boolean
        Dim Lboo_OK As Boolean = False
        Dim LReadDB As FIMANKontenplan

        LReadDB = KontenplanDatenbank_laden(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, FIMANDatenbank.GSQLServer, False)
        ' The overload called here always returns an entry, even when Read returns False. The
        ' balance is then computed from whatever the entry holds.
        If IsNothing(LReadDB) = False Then
            T_SaldenListe_Saldo.SUMME_SOLL = LReadDB.Summe_Soll
            T_SaldenListe_Saldo.SUMME_HABEN = LReadDB.Summe_Haben
            ' Only the larger side keeps a balance. For example, Soll 500 and Haben 320 give
            ' SALDO_SOLL 180 and SALDO_HABEN 0. Equal sums give 0 on both sides.
            If T_SaldenListe_Saldo.SUMME_SOLL > T_SaldenListe_Saldo.SUMME_HABEN Then
                T_SaldenListe_Saldo.SALDO_SOLL = T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN
                T_SaldenListe_Saldo.SALDO_HABEN = 0
            ElseIf T_SaldenListe_Saldo.SUMME_SOLL < T_SaldenListe_Saldo.SUMME_HABEN Then
                T_SaldenListe_Saldo.SALDO_SOLL = 0
                T_SaldenListe_Saldo.SALDO_HABEN = T_SaldenListe_Saldo.SUMME_HABEN - T_SaldenListe_Saldo.SUMME_SOLL
            ElseIf T_SaldenListe_Saldo.SUMME_SOLL = T_SaldenListe_Saldo.SUMME_HABEN Then
                T_SaldenListe_Saldo.SALDO_SOLL = 0
                T_SaldenListe_Saldo.SALDO_HABEN = 0
            End If

            Lboo_OK = True
        Else
            Lboo_OK = False
        End If
        Return Lboo_OK
    End Function

    Public Sub SaldenListe_berechnen(LStr_Buchungsjahr As String, LSQLServer As SQLDatenbank)
        Dim LInt_Zeile As Integer
        Dim LInt_Klasse As Integer
        Dim LInt_Konto_Amzahl_belegt As Integer
        Dim LInt_Konto_Amzahl_nichtBelegt As Integer

        OKON()
        Try
            For LInt_Klasse = 0 To 9
                ' Spreads progress over classes 0 to 9 on a scale of GCInt_Max_DB. Class 0 gives
                ' 0, class 4 gives CInt(44.4) = 44 and class 9 gives 100.
                FortschrittsAnzeige(CInt(0 + (GCInt_Max_DB * LInt_Klasse / 9)))
                ' 331 rows per class, matching the limits 330 and 9 that KontenplanDatenbank_laden
                ' passes to ReadListeSpalte.
                For LInt_Zeile = 0 To 330
                    If IsNothing(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse)) = False Then
                        ' Only accounts in use are read again. Unused ones are set to 0 and saved,
                        ' so they carry no totals from an earlier run.
                        If FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                            LInt_Konto_Amzahl_belegt = LInt_Konto_Amzahl_belegt + 1

                            Try
                                Dim LDat_von As Date = CDate("01.01." & LStr_Buchungsjahr)
                                Dim LDat_bis As Date = CDate("31.12." & LStr_Buchungsjahr)

                                Dim lT_Tageswerte As TYPE_DEF_TAGESWERTE = Kontolesen(LStr_Buchungsjahr, True, "", LInt_Zeile, LInt_Klasse, True, False, FIMANDatenbank.GSQLServer, "", "")
                                ' Kontolesen sets LStr_Konto to the account number before its own
                                ' write-back test. Its internal save therefore does not run for
                                ' this call, and the totals are stored here instead.
                                FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = lT_Tageswerte.HABEN
                                FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = lT_Tageswerte.SOLL
                                Info_Zeile("INFO", "Speichere Konto (" & LInt_Klasse.ToString & "," & LInt_Zeile.ToString & ":" & FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer & ")", "", False)
                                If KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) = False Then

                                End If
                            Catch ex As Exception
                                Call Fehler.Anzeige("ERROR", "SaldenBildung3", ex, ex.Message, True, True, False)
                            End Try
                        Else
                            LInt_Konto_Amzahl_nichtBelegt = LInt_Konto_Amzahl_nichtBelegt + 1
                            Try
                                FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = 0
                                FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = 0
                                Info_Zeile("INFO", "Speichere Konto (" & LInt_Klasse.ToString & "," & LInt_Zeile.ToString & ")", "", False)
                                If KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) = False Then

                                End If
                            Catch ex As Exception
                                Call Fehler.Anzeige("ERROR", "SaldenBildung2", ex, ex.Message, True, True, False)
                            End Try

                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Zeile.ToString & " / Klasse:" & LInt_Klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If
                Next LInt_Zeile
            Next LInt_Klasse
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "SaldenBildung", ex, ex.Message, True, True, False)
        End Try

        ' Reset after the loop even when single accounts failed, since those errors are only
        ' reported.
        GBoo_SaldenListe_BerechnungsPflicht = False
        FortschrittsAnzeigeOff()
        OKOFF()
    End Sub
#End Region

#Region "Kontoauszug lesen"

    ''' <summary>
    ''' Same as the whole-year overload but limited to LDat_vonDatum..LDat_bisDatum. It also resets
    ''' the currency fields. "EUR" stays only when no booking is summed.
    ''' </summary>
    Public Function Kontolesen(LStr_Buchungsjahr As String, LBoo_aktualisieren As Boolean, LStr_Konto As String, LInt_Zeile As Integer, LInt_Klasse As Integer, LDat_vonDatum As Date, LDat_bisDatum As Date, LBoo_Monatswerte_aktualisieren As Boolean, LBoo_Tageswerte_aktualisieren As Boolean, LSQLServer As SQLDatenbank, LStr_GliederungsArten As String, Optional LStr_Zusatztext As String = "") As TYPE_DEF_TAGESWERTE
        Dim LInt_Index_Datum_Monat As Integer
        Dim LInt_Ueberschreibung_Tag As Integer
        Dim LInt_Ueberschreibung_Monat As Integer
        Dim LInt_Tag_Grafik As Integer
        Dim LInt_Zaehler As Integer
        Dim Rueckgabe As TYPE_DEF_TAGESWERTE = Nothing
        Rueckgabe.SOLL = 0
        Rueckgabe.HABEN = 0
        Rueckgabe.Waehrung = "EUR"

        Try
            If LStr_Konto <> "" Then
                Info_Zeile("INFO", "lese Konto " & LStr_Konto & " vom " & LDat_vonDatum.ToShortDateString & " bis " & LDat_bisDatum.ToShortDateString & " für Jahr " & LStr_Buchungsjahr, "", False)
            Else
                Info_Zeile("INFO", "lese Konto " & FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer & LStr_Zusatztext, "", False)
                LStr_Konto = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer
            End If
            If LBoo_Monatswerte_aktualisieren = True Then
                ' 13 slots are cleared, so GT_MonatssummenListe must be dimensioned to at least
                ' index 12 before this call.
                For LInt_Zaehler = 0 To 12
                    Dim L_Summen As FIMANMonatsabschlussSummen
                    L_Summen = New FIMANMonatsabschlussSummen
                    L_Summen.SaldoSoll = 0
                    L_Summen.SaldoHaben = 0
                    L_Summen.SummeSoll = 0
                    L_Summen.SummeHaben = 0
                    L_Summen.Waehrung = ""
                    GT_MonatssummenListe(LInt_Zaehler) = L_Summen
                Next
            End If
            If LBoo_Tageswerte_aktualisieren = True Then
                For LInt_Zaehler = 0 To 372
                    GT_Tageswerte(LInt_Zaehler).SOLL = 0
                    GT_Tageswerte(LInt_Zaehler).HABEN = 0
                    GT_Tageswerte(LInt_Zaehler).DATUM1 = 0
                    GT_Tageswerte(LInt_Zaehler).DATUM2 = Nothing
                    GT_Tageswerte(LInt_Zaehler).Waehrung = ""
                Next
            End If

            Dim LT_KontoListe As List(Of FIMANKontoauszug) = FIMANKontoauszug.ReadlisteJahrKontoDatumvonDatumbis(LStr_Buchungsjahr, LStr_Konto, LDat_vonDatum, LDat_bisDatum, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            For Each buchung As FIMANKontoauszug In LT_KontoListe
                Erlaubte_Arten_pruefen(buchung.Art, buchung.ID)

                ' An empty filter sums every booking. Otherwise only bookings whose Art equals the
                ' filter exactly are summed.
                If LStr_GliederungsArten <> "" Then
                    If buchung.Art = LStr_GliederungsArten Then
                        Rueckgabe = Kontolesen_auswerten(LBoo_Monatswerte_aktualisieren, LBoo_Tageswerte_aktualisieren, LInt_Index_Datum_Monat, LInt_Ueberschreibung_Tag, LInt_Ueberschreibung_Monat, LInt_Tag_Grafik, Rueckgabe, buchung)
                    Else
                        'bei den Gliederungsarten nicht berücksichtigen
                    End If
                Else
                    Rueckgabe = Kontolesen_auswerten(LBoo_Monatswerte_aktualisieren, LBoo_Tageswerte_aktualisieren, LInt_Index_Datum_Monat, LInt_Ueberschreibung_Tag, LInt_Ueberschreibung_Monat, LInt_Tag_Grafik, Rueckgabe, buchung)
                End If
            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kontolesen1", ex, ex.Message, True, True, False)
        End Try
        Try
            If LStr_Konto = "" Then
                If LBoo_aktualisieren = True Then
                    FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = Rueckgabe.HABEN
                    FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = Rueckgabe.SOLL
                    FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Waehrung = Rueckgabe.Waehrung
                    If KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) = False Then
                    End If
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kontolesen2", ex, ex.Message, True, True, False)
        End Try
        Info_Zeile("", "", "", False)
        Return Rueckgabe
    End Function

    ''' <summary>
    ''' Reads the whole booking year. Currencies are not reset here, and Rueckgabe.Waehrung stays
    ''' empty when no booking matches.
    ''' </summary>
    Public Function Kontolesen(LStr_Buchungsjahr As String, LBoo_aktualisieren As Boolean, LStr_Konto As String, LInt_Zeile As Integer, LInt_Klasse As Integer, LBoo_Monatswerte_aktualisieren As Boolean, LBoo_Tageswerte_aktualisieren As Boolean, LSQLServer As SQLDatenbank, LStr_GliederungsArten As String, Optional LStr_Zusatztext As String = "") As TYPE_DEF_TAGESWERTE
        Dim LInt_Index_Datum_Monat As Integer
        Dim LInt_Ueberschreibung_Tag As Integer
        Dim LInt_Ueberschreibung_Monat As Integer
        Dim LInt_Tag_Grafik As Integer
        Dim LInt_Zaehler As Integer
        Dim Rueckgabe As New TYPE_DEF_TAGESWERTE
        Rueckgabe.SOLL = 0
        Rueckgabe.HABEN = 0

        Try
            If LStr_Konto <> "" Then
                Info_Zeile("INFO", "lese Konto " & LStr_Konto & " für Jahr " & LStr_Buchungsjahr, "", False)
            Else
                Info_Zeile("INFO", "lese Konto " & FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer & LStr_Zusatztext, "", False)
                LStr_Konto = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer
            End If
            If LBoo_Monatswerte_aktualisieren = True Then
                For LInt_Zaehler = 0 To 12
                    Dim L_Summen As FIMANMonatsabschlussSummen
                    L_Summen = New FIMANMonatsabschlussSummen
                    L_Summen.SaldoSoll = 0
                    L_Summen.SaldoHaben = 0
                    L_Summen.SummeSoll = 0
                    L_Summen.SummeHaben = 0
                    GT_MonatssummenListe(LInt_Zaehler) = L_Summen
                Next
            End If
            If LBoo_Tageswerte_aktualisieren = True Then
                For LInt_Zaehler = 0 To 372
                    GT_Tageswerte(LInt_Zaehler).SOLL = 0
                    GT_Tageswerte(LInt_Zaehler).HABEN = 0
                    GT_Tageswerte(LInt_Zaehler).DATUM1 = 0
                    GT_Tageswerte(LInt_Zaehler).DATUM2 = Nothing
                Next
            End If

            Dim LT_KontoListe As List(Of FIMANKontoauszug) = FIMANKontoauszug.ReadlisteJahrKonto(LStr_Buchungsjahr, LStr_Konto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            For Each buchung As FIMANKontoauszug In LT_KontoListe
                Erlaubte_Arten_pruefen(buchung.Art, buchung.ID)

                If LStr_GliederungsArten <> "" Then
                    If buchung.Art = LStr_GliederungsArten Then
                        Rueckgabe = Kontolesen_auswerten(LBoo_Monatswerte_aktualisieren, LBoo_Tageswerte_aktualisieren, LInt_Index_Datum_Monat, LInt_Ueberschreibung_Tag, LInt_Ueberschreibung_Monat, LInt_Tag_Grafik, Rueckgabe, buchung)
                    Else
                        'bei den Gliederungsarten nicht berücksichtigen
                    End If
                Else
                    Rueckgabe = Kontolesen_auswerten(LBoo_Monatswerte_aktualisieren, LBoo_Tageswerte_aktualisieren, LInt_Index_Datum_Monat, LInt_Ueberschreibung_Tag, LInt_Ueberschreibung_Monat, LInt_Tag_Grafik, Rueckgabe, buchung)
                End If
            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kontolesen1", ex, ex.Message, True, True, False)
        End Try
        Try
            If LStr_Konto = "" Then
                If LBoo_aktualisieren = True Then
                    FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = Rueckgabe.HABEN
                    FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = Rueckgabe.SOLL
                    If KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) = False Then
                    End If
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kontolesen2", ex, ex.Message, True, True, False)
        End Try
        Info_Zeile("", "", "", False)
        Return Rueckgabe
    End Function

    ''' <summary>
    ''' Only these four type codes pass. Any other code makes Arten_Korrektur rewrite the booking in
    ''' the database, so reading an account can change stored data. The booking already in the list
    ''' keeps its old Art, and that old value is what the Gliederungsarten filter below compares.
    ''' </summary>
    Private Sub Erlaubte_Arten_pruefen(LStr_Kontenart As String, LLon_ID As Long)
        Dim Arten As String = LStr_Kontenart
        Select Case Arten
            Case "00000" : Exit Sub
            Case "00001" : Exit Sub         'Anfangsbestand
            Case "00010" : Exit Sub         'Neues Jahr eintragen
            Case "00100" : Exit Sub         'Abschluss
            Case Else 'Fall in Abfrage einbauen und die Art anpassen
                Arten_Korrektur(LLon_ID)
        End Select
    End Sub

    Private Sub Arten_Korrektur(LLon_ID As Long)
        Try
            Dim LT_Kontoauszug As New FIMANKontoauszug
            ' CInt throws on an ID above Integer.MaxValue. The Catch below then reports it and the
            ' type is left unchanged.
            If LT_Kontoauszug.Read(CInt(LLon_ID), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                Dim L_Kontoauszug As New FIMANKontoauszug
                L_Kontoauszug = LT_Kontoauszug
                ' "Anfangsbestand" is tested first, so a text with both words gets 00001. The test
                ' is case-sensitive. "Jahresabschlu" is cut short so it matches both the "ss" and
                ' the "ß" spelling.
                If L_Kontoauszug.Text1.IndexOf("Anfangsbestand") >= 0 Then
                    L_Kontoauszug.Art = "00001" 'Eröffnung
                ElseIf L_Kontoauszug.Text1.IndexOf("Jahresabschlu") >= 0 Then
                    L_Kontoauszug.Art = "00010" 'Kontoabschluss
                Else
                    L_Kontoauszug.Art = "00000" 'normale Buchung einer Transaktion
                End If
                L_Kontoauszug.Datum = Convert.ToDateTime(LT_Kontoauszug.Datum)
                If L_Kontoauszug.Change(CInt(LLon_ID), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                    Info_Zeile("Info", "Die Buchungsart im Kontoauszug ist fehlerhaft und wird korrigiert: (" & L_Kontoauszug.ID.ToString & ") Kontonummer:" & Helper.Trim(L_Kontoauszug.Kontonummer) & " Datum: " & L_Kontoauszug.Datum.ToShortDateString, "", False)
                Else
                    Info_Zeile("Error", "Die fehlerhafte Buchungart im Kontoauszug (" & L_Kontoauszug.ID.ToString & ") mit Kontonummer " & L_Kontoauszug.Kontonummer & " für " & L_Kontoauszug.Datum.ToShortDateString & " konnte nicht geändert werden.", "", False)
                End If
            Else
                Info_Zeile("Error", "Die Buchungart im Kontoauszug (" & LT_Kontoauszug.ID.ToString & ") mit Kontonummer " & LT_Kontoauszug.Kontonummer & " für " & LT_Kontoauszug.Datum.ToShortDateString & " konnte nicht gelesen werden.", "", False)
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Arten_Korrektur", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The ByRef integers are scratch values the caller shares across the loop. Rueckgabe is both
    ''' updated in place and returned.
    ''' </summary>
    Private Function Kontolesen_auswerten(LBoo_Monatswerte_aktualisieren As Boolean, LBoo_Tageswerte_aktualisieren As Boolean, ByRef LInt_DatumMonat As Integer, ByRef LInt_Tag As Integer, ByRef LInt_Monat As Integer, ByRef LInt_Tag_Grafik As Integer, ByRef Rueckgabe As TYPE_DEF_TAGESWERTE, Buchung As FIMANKontoauszug) As TYPE_DEF_TAGESWERTE
        Rueckgabe.SOLL = Rueckgabe.SOLL + Buchung.BetragSEinzelbuchung 'Betrag in Schleife aufaddieren
        Rueckgabe.HABEN = Rueckgabe.HABEN + Buchung.BetragHEinzelbuchung
        ' The currency is overwritten per booking, so the last booking decides it.
        Rueckgabe.Waehrung = Buchung.Waehrung
        ' The month from the booking date, 1 to 12, is used directly as the index. Slot 0 of
        ' GT_MonatssummenListe is cleared but never summed.
        LInt_DatumMonat = ConvertToInteger(Format(Buchung.Datum, "MM"))
        If LBoo_Monatswerte_aktualisieren = True Then
            ' Rounds the running month sum to cents as Int(x*100+0.5)/100. For example, 12.345
            ' becomes Int(1235)/100 = 12.35. Int floors, so -12.345 becomes Int(-1234)/100 =
            ' -12.34. Halves always go toward the larger value. The totals in Rueckgabe are not
            ' rounded this way.
            GT_MonatssummenListe(LInt_DatumMonat).SaldoSoll = Int((GT_MonatssummenListe(LInt_DatumMonat).SaldoSoll + Buchung.BetragSEinzelbuchung) * 100 + 0.5) / 100
            GT_MonatssummenListe(LInt_DatumMonat).SaldoHaben = Int((GT_MonatssummenListe(LInt_DatumMonat).SaldoHaben + Buchung.BetragHEinzelbuchung) * 100 + 0.5) / 100
            GT_MonatssummenListe(LInt_DatumMonat).Waehrung = Buchung.Waehrung
        End If
        If LBoo_Tageswerte_aktualisieren = True Then
            LInt_Tag = ConvertToInteger(Format(Buchung.Datum, "dd"))
            LInt_Monat = ConvertToInteger(Format(Buchung.Datum, "MM"))
            If LInt_Tag >= 1 And LInt_Tag <= 31 And LInt_Monat >= 1 And LInt_Monat <= 12 Then
                ' Each month gets 31 slots whatever its real length, so the index is
                ' (month-1)*31+day. For example, 15 March gives 2*31+15 = 77 and 31 December gives
                ' 11*31+31 = 372. That 372 is why GT_Tageswerte must reach index 372 and why it is
                ' cleared 0 To 372. Slot 0 is never filled.
                LInt_Tag_Grafik = (LInt_Monat - 1) * 31 + LInt_Tag
                GT_Tageswerte(LInt_Tag_Grafik).SOLL = GT_Tageswerte(LInt_Tag_Grafik).SOLL + Buchung.BetragSEinzelbuchung
                GT_Tageswerte(LInt_Tag_Grafik).HABEN = GT_Tageswerte(LInt_Tag_Grafik).HABEN + Buchung.BetragHEinzelbuchung
                GT_Tageswerte(LInt_Tag_Grafik).DATUM1 = Buchung.Datum.ToOADate
                GT_Tageswerte(LInt_Tag_Grafik).DATUM2 = Buchung.Datum
                GT_Tageswerte(LInt_Tag_Grafik).Waehrung = Buchung.Waehrung
            End If
        End If
        Return Rueckgabe
    End Function

#End Region

#Region "Berechtigungen"

    Public Sub Top_Secret()
        Dim LBoo_OK As Boolean = False

        ' With the password query switched off, the rights form opens without any login.
        If GBoo_KennwortAbfrage = True Then

            ' The modal flag is set only while the login dialog is open.
            FIMANParameter.GBoo_Modale_Ansicht = True

            Zugangs_Berechtigung_abfragen.ÜbergabeTitel = "Willkommen"
            Zugangs_Berechtigung_abfragen.ÜbergabeText = "Geben Sie einen Benutzernamen und ein Kennwort ein, die für dieses System gültig sind."
            Zugangs_Berechtigung_abfragen.UserName = ""
            Zugangs_Berechtigung_abfragen.UserKennwort = ""
            Zugangs_Berechtigung_abfragen.Pool = ""

            Zugangs_Berechtigung_abfragen.ShowDialog()

            FIMANParameter.GBoo_Modale_Ansicht = False

            Dim BoolKennwortOK As Boolean = False
            ' The credentials are read from the dialog after it has closed.
            BoolKennwortOK = KennwortCheck(Zugangs_Berechtigung_abfragen.UserName, Zugangs_Berechtigung_abfragen.UserKennwort)
            If BoolKennwortOK = True Then
                Zugriffsberechtigungen_festlegen2.Show()
                Vordergrund(Zugriffsberechtigungen_festlegen2, VordergrundArt.BringToFront)

                Hauptmenue_MDIForm_Refresh()
                LBoo_OK = True
            End If
        Else
            LBoo_OK = True
            Zugriffsberechtigungen_festlegen2.Show()
            Vordergrund(Zugriffsberechtigungen_festlegen2, VordergrundArt.BringToFront)

            Hauptmenue_MDIForm_Refresh()
        End If

        If LBoo_OK = False Then
            Kein_Zugriff()
        End If
    End Sub

#End Region

#Region "Buchungsjahr"

    Public Function Buchungsjahre_suchen(LSQLServer As SQLDatenbank) As Integer
        Dim LT_SaldenListe As List(Of String)
        Dim LStr_Buchungsjahr As String
        Dim LBoo_OK As Boolean = False
        Dim LInt_MaxStellen As Integer = 0
        Try
            LT_SaldenListe = FIMANKontenplan.ReadListeBuchungsjahre(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If LT_SaldenListe.Count > 0 Then
                For Each LStr_Buchungsjahr In LT_SaldenListe
                    ' Years are stored from index 1 on, and index 0 is left untouched. After
                    ' GCInt_Max_Jahre entries further years are dropped, so GStr_Jahre must reach
                    ' index 250. The count returned is the number stored, also after an exception.
                    If LInt_MaxStellen < GCInt_Max_Jahre Then
                        LInt_MaxStellen = LInt_MaxStellen + 1
                        GStr_Jahre(LInt_MaxStellen) = LStr_Buchungsjahr
                    Else

                    End If
                Next
            Else

            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Buchungsjahre_suchen", ex, ex.Message, True, True, False)
        End Try

        OKOFF()
        Info_Zeile("", "", "", False)
        Return LInt_MaxStellen
    End Function

    Public Function KontenplanDatenbank_laden(KontenplanListe As FIMANKontenplan(,), LStr_Buchungsjahr As String, LInt_Klasse As Integer, LSQLServer As SQLDatenbank) As FIMANKontenplan(,)
        Dim LStr_Lesezeile As String = ""
        Dim LInt_Zeile As Integer
        Dim Flag_Lesezeile_Leerzeile As Boolean = False

        ' All 331 rows of the class are replaced with empty entries first, so rows the read does
        ' not fill stay empty instead of keeping another year's data.
        For LInt_Zeile = 0 To 330
            FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse) = New FIMANKontenplan
        Next

        KontenplanListe = FIMANKontenplan.ReadListeSpalte(LInt_Klasse, LStr_Buchungsjahr, 330, 9, KontenplanListe, LSQLServer, FIMANMandant.GMandant)
        OKOFF()
        Info_Zeile("", "", "", False)

        Return KontenplanListe
    End Function

    Public Function KontenplanDatenbank_laden(LStr_Buchungsjahr As String, LInt_Zeile As Integer, LInt_Klasse As Integer, LSQLServer As SQLDatenbank, LBoo_Okoff_anzeigen As Boolean) As FIMANKontenplan
        Dim LKontenplanEintrag As New FIMANKontenplan

        ' The result of Read is ignored, and the new entry is returned either way.
        If LKontenplanEintrag.Read(LInt_Klasse, LInt_Zeile, LStr_Buchungsjahr, LSQLServer, FIMANMandant.GMandant) = True Then
        End If
        Info_Zeile("", "", "", False)
        Return LKontenplanEintrag
    End Function


#End Region

End Module
