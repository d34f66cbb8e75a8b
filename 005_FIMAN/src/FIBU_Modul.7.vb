Imports FIMANFassade


Imports FIMAN_PrintListViewVB
Imports System.Drawing.Printing
Imports FIMAN_Bankleitzahlen
Imports System.IO
Imports FIMANFassade.ClassFIMANDienst

Partial Module FIBU_Modul






    Function JournalZeile(ByVal LStr_Buchungsjahr As String, ByVal LInt_Nummer_Soll As Integer, ByVal LInt_Nummer_Haben As Integer, ByVal LStr_Beleg As String, ByVal LStr_Datum As String, ByVal LStr_Soll_Erstellung As String, ByVal LStr_Haben_Erstellung As String, ByVal LStr_Soll_Ausgleich As String, ByVal LStr_Haben_Ausgleich As String, ByVal LDou_Betrag_Einzelbuchung As Double, ByVal LStr_Text1 As String, ByVal LStr_Text2 As String, ByVal LStr_Text3 As String, ByVal LBoo_Splitting As Boolean, ByVal LBoo_Kontrolle As Boolean, ByVal LInt_Index1 As Integer, ByVal LInt_Index2 As Integer, ByVal LDou_Index3 As Double, ByVal LDou_Index4 As Double, ByVal LInt_Buchungsart As Integer, ByVal LInt_Buchungsquelle As Integer, ByVal LStr_Soll_Konto1 As String, ByVal LStr_Soll_Konto2 As String, ByVal LStr_Soll_Konto3 As String, ByVal LStr_Soll_Konto4 As String, ByVal LStr_Soll_Konto5 As String, ByVal LStr_Soll_Konto6 As String, ByVal LStr_Soll_Konto7 As String, ByVal LStr_Soll_Konto8 As String, ByVal LStr_Haben_Konto1 As String, ByVal LStr_Haben_Konto2 As String, ByVal LStr_Haben_Konto3 As String, ByVal LStr_Haben_Konto4 As String, ByVal LStr_Haben_Konto5 As String, ByVal LStr_Haben_Konto6 As String, ByVal LStr_Haben_Konto7 As String, ByVal LStr_Haben_Konto8 As String, ByVal LDou_Betrag_Soll1 As Double, ByVal LDou_Betrag_Soll2 As Double, ByVal LDou_Betrag_Soll3 As Double, ByVal LDou_Betrag_Soll4 As Double, ByVal LDou_Betrag_Soll5 As Double, ByVal LDou_Betrag_Soll6 As Double, ByVal LDou_Betrag_Soll7 As Double, ByVal LDou_Betrag_Soll8 As Double, ByVal LDou_Betrag_Haben1 As Double, ByVal LDou_Betrag_Haben2 As Double, ByVal LDou_Betrag_Haben3 As Double, ByVal LDou_Betrag_Haben4 As Double, ByVal LDou_Betrag_Haben5 As Double, ByVal LDou_Betrag_Haben6 As Double, ByVal LDou_Betrag_Haben7 As Double, ByVal LDou_Betrag_Haben8 As Double, ByVal journal As FIMANJournal, ByVal Waehrung As String, ByVal LInt_Adresse_Schluessel As Integer, ByVal LBoo_Steuerrelevanz As Boolean, ByVal LStr_SteuerrelevanzKategorie As String) As FIMANJournal

        Try


            journal.BUCHUNGSJAHR = (LStr_Buchungsjahr)
            journal.SOLLNR = (LInt_Nummer_Soll)
            journal.HABENNR = (LInt_Nummer_Haben)
            journal.Beleg = LStr_Beleg
            ' A five-character date is day and month only, so the booking year is appended before
            ' conversion. Example: "15.03" with year "2024" becomes "15.03.2024". CDate uses the
            ' current culture. If it throws, the catch reports the error and passes the
            ' exception on to the caller.
            If LStr_Datum.Length = 5 Then LStr_Datum = LStr_Datum & "." & LStr_Buchungsjahr
            journal.Datum = (CDate(LStr_Datum))
            journal.SollKontoEinzelbuchung_Erstellung = (LStr_Soll_Erstellung)
            journal.HabenKontoEinzelbuchung_Erstellung = LStr_Haben_Erstellung
            journal.SollKontoEinzelbuchung_Ausgleich = LStr_Soll_Ausgleich
            journal.HabenKontoEinzelbuchung_Ausgleich = LStr_Haben_Ausgleich
            journal.BetragEinzelbuchung = (LDou_Betrag_Einzelbuchung)
            ' A single space replaces an empty text. Because VB compares Nothing as equal to "", a
            ' Nothing text also becomes " ".
            If LStr_Text1 <> "" Then journal.Text1 = (LStr_Text1) Else journal.Text1 = " "
            If LStr_Text2 <> "" Then journal.Text2 = (LStr_Text2) Else journal.Text2 = " "
            If LStr_Text3 <> "" Then journal.Text3 = (LStr_Text3) Else journal.Text3 = " "
            journal.Splitting = (LBoo_Splitting)
            journal.Kontrolle = (LBoo_Kontrolle)
            journal.Index1 = (LInt_Index1)
            journal.Index2 = (LInt_Index2)
            journal.Index3 = (LDou_Index3)
            journal.Index4 = (LDou_Index4)
            journal.Buchart = (LInt_Buchungsart)
            journal.Buchungsquelle = (LInt_Buchungsquelle)
            journal.SollKonto1Doppelbuchung = (LStr_Soll_Konto1)
            journal.SollKonto2Doppelbuchung = (LStr_Soll_Konto2)
            journal.SollKonto3Doppelbuchung = (LStr_Soll_Konto3)
            journal.SollKonto4Doppelbuchung = (LStr_Soll_Konto4)
            journal.SollKonto5Doppelbuchung = (LStr_Soll_Konto5)
            journal.SollKonto6Doppelbuchung = (LStr_Soll_Konto6)
            journal.SollKonto7Doppelbuchung = (LStr_Soll_Konto7)
            journal.SollKonto8Doppelbuchung = (LStr_Soll_Konto8)
            journal.HabenKonto1Doppelbuchung = (LStr_Haben_Konto1)
            journal.HabenKonto2Doppelbuchung = (LStr_Haben_Konto2)
            journal.HabenKonto3Doppelbuchung = (LStr_Haben_Konto3)
            journal.HabenKonto4Doppelbuchung = (LStr_Haben_Konto4)
            journal.HabenKonto5Doppelbuchung = (LStr_Haben_Konto5)
            journal.HabenKonto6Doppelbuchung = (LStr_Haben_Konto6)
            journal.HabenKonto7Doppelbuchung = (LStr_Haben_Konto7)
            journal.HabenKonto8Doppelbuchung = (LStr_Haben_Konto8)
            journal.BetragSoll1Doppelbuchung = (LDou_Betrag_Soll1)
            journal.BetragSoll2Doppelbuchung = (LDou_Betrag_Soll2)
            journal.BetragSoll3Doppelbuchung = (LDou_Betrag_Soll3)
            journal.BetragSoll4Doppelbuchung = (LDou_Betrag_Soll4)
            journal.BetragSoll5Doppelbuchung = (LDou_Betrag_Soll5)
            journal.BetragSoll6Doppelbuchung = (LDou_Betrag_Soll6)
            journal.BetragSoll7Doppelbuchung = (LDou_Betrag_Soll7)
            journal.BetragSoll8Doppelbuchung = (LDou_Betrag_Soll8)
            journal.BetragHaben1Doppelbuchung = (LDou_Betrag_Haben1)
            journal.BetragHaben2Doppelbuchung = (LDou_Betrag_Haben2)
            journal.BetragHaben3Doppelbuchung = (LDou_Betrag_Haben3)
            journal.BetragHaben4Doppelbuchung = (LDou_Betrag_Haben4)
            journal.BetragHaben5Doppelbuchung = (LDou_Betrag_Haben5)
            journal.BetragHaben6Doppelbuchung = (LDou_Betrag_Haben6)
            journal.BetragHaben7Doppelbuchung = (LDou_Betrag_Haben7)
            journal.BetragHaben8Doppelbuchung = (LDou_Betrag_Haben8)
            journal.Waehrung = (Waehrung)
            journal.Adresse_Schluessel = (LInt_Adresse_Schluessel)
            journal.Steuerrelevanz = (LBoo_Steuerrelevanz)
            journal.SteuerrelevanzKategorie = (LStr_SteuerrelevanzKategorie)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "JournalZeile", ex, ex.Message, True, True, False)
            Throw
        End Try
        ' The same journal object that was passed in is filled in place and returned. Callers may
        ' use either reference.
        Return journal

    End Function


    ''' <summary>
    ''' Renames FJOURNAL.KON to FJOURNAL.OLD, deletes every occupied account file, creates a new
    ''' journal and re-books each old record. Returns True only when all of this ran. Every other
    ''' path falls through and yields False.
    ''' </summary>
    Public Function konvertieren_4_08() As Boolean
        Dim LStr_Meldung As String


        LStr_Meldung = "Wegen einer größeren Umstrukturierung, bzw. Verbesserung "
        LStr_Meldung = LStr_Meldung & "des Programmes, ist es leider nötig, daß das Journal umbenannt "
        LStr_Meldung = LStr_Meldung & "und alle Konten gelöscht werden. Danach werden alle Buchungen "
        LStr_Meldung = LStr_Meldung & "erneut aus dem Journal herausgebucht. Diese Änderung wird nun "
        LStr_Meldung = LStr_Meldung & "durchgeführt, da eine Fortführung ansonsten nicht möglich ist !"

        Dim LInt_Ausgabe As Integer = MsgBox(LStr_Meldung, vbOKOnly, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")


        'Prüfen ob FJOURNAL.OLD vorhanden

        If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.OLD", True, Hauptmenue_MDIForm.NotifyIcon1) = True Then


            Kill(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.OLD")

        End If


        ' File.Move fails if the target already exists, so the old copy has to be gone before the
        ' rename.
        If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.OLD", True, Hauptmenue_MDIForm.NotifyIcon1) = False Then

            System.IO.File.Move(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.KON", FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.OLD")

            ' The account files are only deleted once the rename has removed FJOURNAL.KON.
            ' Otherwise the old journal would be lost with nothing left to re-book from.
            If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.KON", GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) = False Then

                'Konten löschen

                Dim LInt_Zeile As Integer
                Dim LInt_Spalte As Integer


                ' Fixed bounds of 331 rows by 10 classes, so KontoDB must be at least that large.
                For LInt_Zeile = 0 To 330
                    For LInt_Spalte = 0 To 9
                        ' Only occupied slots have a file. The name is "F" plus the trimmed
                        ' account number plus ".KON"; for example "1000 " gives "F1000.KON".
                        If FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Konto_belegt = CSho_KONTOBELEGT Then
                            Kill(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "F" & Trim(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Spalte).Nummer) & ".KON")
                        End If
                    Next
                Next LInt_Zeile


                MsgBox("Die Konten wurden gelöscht !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Konvertieren")

                ' The new journal is created with today's date in dd.MM.yyyy form.
                Journal_anlegen(Format(Now, "dd.MM.yyyy"))


                ' Journal öffnen
                If Not FIBU_Modul.RelOeffnen = True Then
                    MsgBox("FSALDEN-Datei wird bereits benutzt ! Bitte beenden !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler !")
                    Return False
                End If

                Dim LInt_Dateinummer As Integer = FreeFile()
                Dim LInt_Idx As Integer


                ' The old journal is opened under the file number taken above. The loop below
                ' reads GLon_Journal_gebucht_Anzahl records, so that count must match the old file
                ' before the loop starts.
                FIBU_Modul.RelJournal_Old(LInt_Dateinummer)

                ' The file stays locked for the whole re-booking. The Unlock below must stay
                ' paired with this call.
                Lock(LInt_Dateinummer)

                Try
                    For LInt_Idx = 0 To GLon_Journal_gebucht_Anzahl - 1
                        Try

                            ' FileGet record numbers start at 1, so the zero-based loop index is
                            ' shifted by one.
                            FileGet(LInt_Dateinummer, Journalbuchen_alt2, LInt_Idx + 1)

                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "KONVERTIEREN_4_08", ex, ex.Message, True, True, False)
                            Continue For
                        End Try

                        Dim LStr_Konto As String = ""
                        Dim LInt_AdresseSchluessel As Integer = 0
                        Dim LJournal As New FIMANJournal
                        Dim LInt_SKonto As Integer = 0
                        ' Converted entries are passed with booking type 0 and booking source 14.
                        Dim LInt_Bart As Integer = 14
                        Dim LStr_SKonto_Ausgleich As String = ""
                        Dim LStr_HKonto_Ausgleich As String = ""
                        Dim LBoo_Steuerrelevanz As Boolean = False
                        Dim LStr_SteuerrelevanzKategorie As String = ""

                        ' The single old amount fills the first debit and the first credit slot, and
                        ' all other split slots stay empty or zero. The old debit and credit accounts
                        ' serve both as creation accounts and as first double-booking accounts.
                        LJournal = FIBU_Modul.JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, Journalbuchen_alt2.beleg, Journalbuchen_alt2.datum, Journalbuchen_alt2.soll, Journalbuchen_alt2.haben, LStr_SKonto_Ausgleich, LStr_HKonto_Ausgleich, Journalbuchen_alt2.BETRAG, Journalbuchen_alt2.Text1, Journalbuchen_alt2.Text2, Journalbuchen_alt2.Text3, False, False, 0, 0, 0, 0, LInt_SKonto, LInt_Bart, Journalbuchen_alt2.soll, "", "", "", "", "", "", "", Journalbuchen_alt2.haben, "", "", "", "", "", "", "", Journalbuchen_alt2.BETRAG, 0, 0, 0, 0, 0, 0, 0, Journalbuchen_alt2.BETRAG, 0, 0, 0, 0, 0, 0, 0, LJournal, LStr_Konto, LInt_AdresseSchluessel, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)
                        ' Unlike Buchen_UST2, this passes False and zero coordinates instead of
                        ' precomputed account positions.
                        FIBU_Modul.BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(FIBU_Modul.GInt_Buchungsart_Ist, FIMANSprache.GInt_Sprache).Code, LInt_SKonto, LInt_Bart, False, False, 0, 0, 0, 0, Journalbuchen_alt2.BETRAG, LJournal)

                        ' The progress line shows the zero-based index against the last index.
                        ' Example: 3 records show 0/2, 1/2, 2/2.
                        Info_Zeile("Konv.:" & LInt_Idx.ToString & "/" & (GLon_Journal_gebucht_Anzahl - 1).ToString & ":" & Journalbuchen_alt2.beleg & " " & Journalbuchen_alt2.datum & " " & Journalbuchen_alt2.soll & "/" & Journalbuchen_alt2.haben, "", "", False)

                    Next LInt_Idx

                Finally
                    Unlock(LInt_Dateinummer)
                    FileClose(LInt_Dateinummer)
                End Try

                MsgBox("Alle Buchungen sind durchgeführt worden ...")

                MsgBox("Bitte lassen Sie den Monatsabschluß erneut durchrechnen, da hier das alte Format nicht mehr unterstützt wird ...")

                ' The booking year is saved only after all records have been re-booked.
                BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, False, FIMANDatenbank.GSQLServer)

                Return True

            Else

                MsgBox("Die Datei FKONTEN.KON existiert immer noch ?", MsgBoxStyle.YesNo + MsgBoxStyle.OkOnly, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")

            End If

        Else

            MsgBox("Die Datei FJOURNAL.OLD gibt es bereits. Bitte umbenennen oder löschen !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")

        End If


    End Function


    ''' <summary>
    ''' Kontopruefen fills GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse on success, and those
    ''' values are copied at once. If a system account is not found, its earlier coordinates stay
    ''' unchanged.
    ''' </summary>
    Public Sub System_Konten_suchen()

        ' Die Kontonummer des Systemkontos sowie deren Koordinaten
        ' in den internen Variablen des Programms speichern:

        Info_Zeile("INFO", "Buchungsjahr laden: Systemkonten ermitteln", "", False)


        ' EBK - Eröffnungsbilanzkonto ermitteln:
        Dim LStr_Nummer As String
        LStr_Nummer = Trim(FIBU_Modul.GStr_SystemKonto_EBK)
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Nummer) = True Then
            FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Zeile = FIMANParameter.GInt_Konto_Suche_Zeile
            FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
        End If

        ' GuV - Gewinn- und Verlustkonto:
        LStr_Nummer = Trim(FIBU_Modul.GStr_SystemKonto_GUV)
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Nummer) = True Then
            FIBU_Modul.GInt_Koordinaten_SystemKonto_GuV_Zeile = FIMANParameter.GInt_Konto_Suche_Zeile
            FIBU_Modul.GInt_Koordinaten_SystemKonto_GuV_Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
        End If

        ' Eigenkapital
        LStr_Nummer = Trim(FIBU_Modul.GStr_SystemKonto_EigenKapital)
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Nummer) = True Then
            FIBU_Modul.GInt_Koordinaten_SystemKonto_EigenKapital_Zeile = FIMANParameter.GInt_Konto_Suche_Zeile
            FIBU_Modul.GInt_Koordinaten_SystemKonto_EigenKapital_Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
        End If


        ' SBK - Schlussbilanzkonto:
        LStr_Nummer = Trim(FIBU_Modul.GStr_SystemKonto_SBK)
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Nummer) = True Then
            ' For the SBK, the row goes into SBK1 and the class into SBK2.
            FIBU_Modul.GInt_Koordinaten_SBK1 = FIMANParameter.GInt_Konto_Suche_Zeile
            FIBU_Modul.GInt_Koordinaten_SBK2 = FIMANParameter.GInt_Konto_Suche_Klasse
        End If


    End Sub


    ''' <summary>
    ''' Reads FIMAN_RU.DAT from the client data path as fixed-width lines. Positions: 1-9 Beleg,
    ''' 10-14 date dd.MM, 15-19 debit account, 20-24 credit account, 25-39 amount, 40 VAT code,
    ''' 41-55 VAT account, 56-175 three 40-character texts, 176 record type. Each line is confirmed
    ''' and booked on its own.
    ''' </summary>
    Public Sub Check_KALKMAN_Buchungen()
        Dim LStr_Zeile As String

        Dim LInt_Ust_Kennzahl As Integer
        Dim LInt_Steuer_Index As Integer
        Dim LStr_Ust_Konto As String

        Dim LBoo_Konto_USt As Boolean
        Dim LBoo_Konto_USt_Soll As Boolean

        Dim LStr_Konto_Ust As String = ""
        Dim LStr_Konto_Ust_Kennung As String = ""
        Dim LDou_USt_Betrag As Double = 0


        ' If the user declines processing, the delete question below is still asked.
        If Helper.Disk_Test(FIMANMandant.GMandant.Datenpfad, "FIMAN_RU.DAT", False, Hauptmenue_MDIForm.NotifyIcon1) = True Then

            Dim LInt_Antwort As Integer = MsgBox("Ich konnte eine Offene-Posten-Übergabe-Liste finden. Wollen Sie diese bearbeiten ?", MsgBoxStyle.YesNo, "Übergabe Buchungen")

            If LInt_Antwort = vbYes Then

                Dim LInt_Übergabe_Dateinummer As Integer
                LInt_Übergabe_Dateinummer = FreeFile()

                FileClose(LInt_Übergabe_Dateinummer)
                FileOpen(LInt_Übergabe_Dateinummer, FIMANMandant.GMandant.Datenpfad & "FIMAN_RU.DAT", OpenMode.Input, OpenAccess.Read)

                Do Until EOF(LInt_Übergabe_Dateinummer)


                    Dim LInt_Parameter_Pos As Integer = 0
                    LStr_Zeile = LineInput(LInt_Übergabe_Dateinummer)


                    MStr_Beleg = Mid(LStr_Zeile, 1, 9)
                    FIBU_Modul.GStr_Datum = Mid(LStr_Zeile, 10, 5)

                    ' Nettobetrag:
                    Dim LStr_Konto_Soll As String = Mid(LStr_Zeile, 15, 5)
                    Dim LStr_Konto_Haben As String = Mid(LStr_Zeile, 20, 5)
                    ' At first this holds the net amount booked at the first Buchen_UST2 call. It
                    ' is overwritten with the VAT amount only after that booking, so that order
                    ' must stay.
                    LDou_USt_Betrag = ConvertToDouble(Mid(LStr_Zeile, 25, 15))
                    Dim LDou_Betrag As Double = Val(LDou_USt_Betrag)


                    ' USt-Kennzahl:
                    LInt_Ust_Kennzahl = ConvertToInteger(Mid(LStr_Zeile, 40, 1))


                    ' USt-Konto:
                    LStr_Ust_Konto = Mid(LStr_Zeile, 41, 15)


                    Dim LStr_Text1 As String = Mid(LStr_Zeile, 56, 40)
                    Dim LStr_Text2 As String = Mid(LStr_Zeile, 96, 40)
                    Dim LStr_Text3 As String = Mid(LStr_Zeile, 136, 40)


                    Dim LInt_Satzart As Integer = ConvertToInteger(Mid(LStr_Zeile, 176, 1))

                    ' Day and month come from "dd.MM". Example: "15.03" gives day 15 and month 3.
                    Dim LInt_Tag_Datum As Integer = ConvertToInteger(Mid(GStr_Datum, 1, 2))
                    Dim LInt_Monat_Datum As Integer = ConvertToInteger(Mid(GStr_Datum, 4, 2))


                    ' Only record type 0 is booked. Any other type ends the import at that line.
                    ' Earlier lines stay booked, and the delete question is skipped.
                    If LInt_Satzart = 0 Then

                        ' The question comes before the date and account checks. Answering No
                        ' skips only this line.
                        LInt_Antwort = MsgBox("Wollen Sie folgende Buchung durchführen ?" & vbCr & "Beleg" & MStr_Beleg & ", Datum:" & FIBU_Modul.GStr_Datum & vbCr & "Buchung: " & LStr_Konto_Soll & "/" & LStr_Konto_Haben & "  " & LDou_USt_Betrag.ToString & vbCr & LStr_Text1 & vbCr & LStr_Text2 & vbCr & LStr_Text3, vbYesNo + vbDefaultButton1, "Buchen")

                        If LInt_Antwort = vbYes Then

                            LBoo_Konto_USt = False
                            LBoo_Konto_USt_Soll = False

                            ' Only the ranges 1-31 and 1-12 are checked here. A day like 31.02
                            ' passes and only fails when JournalZeile converts the date. A failure
                            ' here ends the whole import and skips the delete question.
                            If LInt_Tag_Datum < 1 Or LInt_Tag_Datum > 31 Then
                                MsgBox("Solche Tage gibt es nicht !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                                FileClose(LInt_Übergabe_Dateinummer)
                                Exit Sub
                            End If

                            If LInt_Monat_Datum < 1 Or LInt_Monat_Datum > 12 Then
                                MsgBox("Solche Monate gibt es nicht !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                                FileClose(LInt_Übergabe_Dateinummer)
                                Exit Sub
                            End If


                            ' Account numbers are padded with spaces to 15 characters before the
                            ' lookup.
                            Dim LStr_Konto As String = Left(LStr_Konto_Soll & Space(60), 15)

                            ' MInt_Ok counts the accounts found, and 2 means both were found. A
                            ' missing debit account ends the whole import. A missing credit
                            ' account skips only this line.
                            MInt_Ok = 0


                            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) = False Then
                                MsgBox("Konto:" & LStr_Konto & vbCr & "Dieses Konto gibt es nicht !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                                FileClose(LInt_Übergabe_Dateinummer)
                                Exit Sub
                            Else

                                ' ox takes the row and oy the class. Buchen_UST2 passes them in
                                ' the order oy, ox.
                                FIBU_Modul.GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                                FIBU_Modul.GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
                                MInt_Ok = 1

                            End If


                            Dim LStr_Konto2 As String = Left(LStr_Konto_Haben & Space(60), 15)
                            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto2) = False Then
                                MsgBox("Konto:" & LStr_Konto2 & vbCr & "Dieses Konto gibt es nicht !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                            Else

                                FIBU_Modul.GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                                FIBU_Modul.GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
                                MInt_Ok += 1

                            End If


                            ' A line is only booked with a positive amount and both accounts
                            ' found. Zero or negative amounts are skipped without a message.
                            If LDou_Betrag > 0 And MInt_Ok = 2 Then

                                Dim LStrNew_Waehrung As String = Konstanten.WaehrungListe(Help.Waehrung_Nr)

                                Dim LInt_Buchungsart As Integer = 0
                                Dim LInt_Buchungsquelle As Integer = 16
                                Dim LStr_Soll_Ausgleich1 As String = ""
                                Dim LStr_Haben_Ausgleich1 As String = ""
                                Dim LBoo_Steuerrelevanz As Boolean = False
                                Dim LStr_SteuerrelevanzKategorie As String = ""

                                FIBU_Modul.Buchen_UST2(MStr_Beleg, FIBU_Modul.GStr_Datum, LStr_Konto_Soll, LStr_Konto_Haben, LStr_Soll_Ausgleich1, LStr_Haben_Ausgleich1, LDou_USt_Betrag, LStr_Text1, LStr_Text2, LStr_Text3, LStrNew_Waehrung, LInt_Parameter_Pos, LInt_Buchungsart, LInt_Buchungsquelle, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)

                                ' Only VAT code 1 leads to a VAT booking, and that code is also
                                ' used as the index into the tax table.
                                If LInt_Ust_Kennzahl = 1 Then

                                    LInt_Steuer_Index = LInt_Ust_Kennzahl
                                    ' Keeps the index inside the tax table range 0-6.
                                    If LInt_Steuer_Index < 0 Or LInt_Steuer_Index > 6 Then LInt_Steuer_Index = 0

                                    LBoo_Konto_USt = False
                                    LBoo_Konto_USt_Soll = False
                                    MInt_Ok = 0

                                    If LInt_Steuer_Index >= 0 Then

                                        ' Hat Konto Steuerkennung ?
                                        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Soll) = True Then

                                            If FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Steuerkennung Then LBoo_Konto_USt = True
                                            If LBoo_Konto_USt = True Then

                                                LStr_Konto_Ust = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Nummer
                                                LStr_Konto_Ust_Kennung = FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).KONTO
                                                ' The amount is treated as gross, so the contained
                                                ' tax is Betrag * Satz / (100 + Satz). Example: 119
                                                ' at 19 gives 119 * 19 / 119 = 19.
                                                LDou_USt_Betrag = LDou_Betrag * FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).SATZ / (100 + FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).SATZ)

                                            End If

                                            ' Hat Konto2 Steuerkennung ?
                                            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Haben) = True Then


                                                If FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Steuerkennung Then LBoo_Konto_USt_Soll = True
                                                If LBoo_Konto_USt_Soll = True Then

                                                    ' If the credit account carries the tax flag, the
                                                    ' sides are swapped compared with the debit case.
                                                    ' The VAT line then debits the credit account and
                                                    ' credits the tax table account.
                                                    LStr_Konto_Ust_Kennung = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Nummer
                                                    LStr_Konto_Ust = FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).KONTO
                                                    LDou_USt_Betrag = LDou_Betrag * FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).SATZ / (100 + FIMANSteuer.GT_STEUERN(LInt_Steuer_Index).SATZ)

                                                End If


                                                ' If both accounts carry the tax flag, no VAT line
                                                ' is booked.
                                                If LBoo_Konto_USt_Soll = True And LBoo_Konto_USt = True Then

                                                    Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                Else

                                                    If LBoo_Konto_USt_Soll = True Or LBoo_Konto_USt = True Then

                                                        If LDou_USt_Betrag > 0 Then

                                                            Dim LStr_Soll_Ausgleich As String = ""
                                                            Dim LStr_Haben_Ausgleich As String = ""

                                                            ' Umsatzsteuerzeile ggf. buchen:
                                                            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Ust_Kennung) = True Then
                                                                FIBU_Modul.GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                                                                FIBU_Modul.GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
                                                                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Ust) = True Then
                                                                    FIBU_Modul.GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                                                                    FIBU_Modul.GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
                                                                    FIBU_Modul.Buchen_UST2(MStr_Beleg, FIBU_Modul.GStr_Datum, LStr_Konto_Ust_Kennung, LStr_Konto_Ust, LStr_Soll_Ausgleich, LStr_Haben_Ausgleich, LDou_USt_Betrag, "USt:" & LStr_Text1, LStr_Text2, LStr_Text3, LStrNew_Waehrung, LInt_Parameter_Pos, LInt_Buchungsart, LInt_Buchungsquelle, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)
                                                                End If
                                                            End If

                                                        Else

                                                            Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                        End If

                                                    Else

                                                        Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                                    End If

                                                End If


                                            End If

                                        End If

                                    Else

                                        Info_Zeile("Es wird keine Umsatzsteuer gebucht !", "keine USt.", "", False)

                                    End If

                                End If

                            End If

                        End If

                    Else

                        MsgBox("Es werden derzeit noch keine Doppelbuchungen in diesem Modul unterstützt !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        FileClose(LInt_Übergabe_Dateinummer)
                        Exit Sub

                    End If

                Loop


                FileClose(LInt_Übergabe_Dateinummer)

            End If

            ' Deleting the file stops it from being offered again at the next check. Lines already
            ' booked would otherwise be offered a second time.
            LInt_Antwort = MsgBox("Soll die Offene-Posten-Übergabe-Liste gelöscht werden ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, "FIMAN_RU.DAT")
            If LInt_Antwort = vbYes Then

                Kill(FIMANMandant.GMandant.Datenpfad & "FIMAN_RU.DAT")

            End If

        End If

    End Sub


    ''' <summary>
    ''' Books nothing for zero or negative amounts. The account coordinates are taken from the
    ''' module fields, so the caller must set ox1, oy1, ox2 and oy2 for the same accounts before
    ''' calling.
    ''' </summary>
    Public Sub Buchen_UST2(ByVal LStr_Beleg As String, ByVal LStr_Datum As String, ByVal LStr_Soll_Erstellung As String, ByVal LStr_Haben_Erstellung As String, ByVal LStr_Soll_Ausgleich As String, ByVal LStr_Haben_Ausgleich As String, ByVal LDou_Betrag As Double, ByVal LStr_Textzeile1 As String, ByVal LStr_Textzeile2 As String, ByVal LStr_Textzeile3 As String, ByVal LStr_Waehrung As String, ByVal LInt_Adresse_Schluessel As Integer, ByVal LInt_Buchungsart As Integer, ByVal LInt_Buchungsquelle As Integer, ByVal LBoo_Steuerrelevanz As Boolean, ByVal LStr_SteuerrelevanzKategorie As String)

        If LDou_Betrag > 0 Then

            ' Journalrecord:
            Dim LJournal As New FIMANJournal
            LJournal = FIBU_Modul.JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg, LStr_Datum, LStr_Soll_Erstellung, LStr_Haben_Erstellung, LStr_Soll_Ausgleich, LStr_Haben_Ausgleich, LDou_Betrag, LStr_Textzeile1, LStr_Textzeile2, LStr_Textzeile3, False, False, 0, 0, 0, 0, LInt_Buchungsart, LInt_Buchungsquelle, LStr_Soll_Erstellung, "", "", "", "", "", "", "", LStr_Haben_Erstellung, "", "", "", "", "", "", "", LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LJournal, LStr_Waehrung, LInt_Adresse_Schluessel, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)
            ' Coordinates are passed as class then row for each side, which is oy before ox.
            FIBU_Modul.BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(FIBU_Modul.GInt_Buchungsart_Ist, FIMANSprache.GInt_Sprache).Code, LInt_Buchungsart, LInt_Buchungsquelle, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_Betrag, LJournal)

        End If


    End Sub


    Public Sub Vorbuchen_laden()

        Dim LLst_Vorbuchen As New List(Of FIMANVorbuchen)
        LLst_Vorbuchen = FIMANVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Dim LLst_DoppelVorbuchen As New List(Of FIMANDoppelVorbuchen)
        LLst_DoppelVorbuchen = FIMANDoppelVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

    End Sub

    ''' <summary>
    ''' Adds the "- keine -" placeholder entry for pre-bookings. The Add result is not checked, and
    ''' exceptions are only reported.
    ''' </summary>
    Public Sub Vorbuchungen_GrundFestlegen()

        Try

            Dim LVorbuchung As FIMANVorbuchen

            LVorbuchung = New FIMANVorbuchen
            LVorbuchung.Text1 = ("- keine -")


            LVorbuchung.Bezeichnung = ("- keine -")


            If LVorbuchung.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Vorbuchungen_GrundFestlegen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the "- keine -" placeholder entry for double pre-bookings, handled the same way as the
    ''' single variant.
    ''' </summary>
    Public Sub DoppelVorbuchungen_GrundFestlegen()

        Try

            Dim LDoppelVorbuchung As FIMANDoppelVorbuchen

            LDoppelVorbuchung = New FIMANDoppelVorbuchen
            LDoppelVorbuchung.Text1 = ("- keine -")

            LDoppelVorbuchung.Bezeichnung = ("- keine -")


            If LDoppelVorbuchung.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "DoppelVorbuchungen_GrundFestlegen", ex, ex.Message, True, True, False)
        End Try

    End Sub


End Module
