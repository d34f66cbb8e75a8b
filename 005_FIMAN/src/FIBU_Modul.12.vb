Option Explicit On
Option Strict Off
Imports System.Math

Partial Module FIBU_Modul


    ''' <summary>
    ''' Builds and stores the closing totals per account type for one period. A negative
    ''' LInt_Quartal stores month 0. Zero means a single month from LInt_Von_Monat. A positive value
    ''' is a quarter. LInt_GuV = 1 stores a year result with month and quarter both 0. Each of the
    ''' three stages has its own Try, so a failure in one is reported and the later stages still run
    ''' on whatever the earlier stage left behind.
    ''' </summary>
    Public Sub MonatsAbschluss_berechnen_Monat(ByVal LStr_AbschlußBezeichnung As String,
                                               ByVal LStr_aktuelles_Jahr As String,
                                               ByVal LInt_Von_Monat As Integer,
                                               ByVal LInt_Bis_Monat As Integer,
                                               ByVal LInt_Quartal As Integer,
                                               ByVal LInt_GuV As Integer,
                                               ByVal LSQLServer As SQLDatenbank)

        Dim LInt_AbschlußNummer As Integer
        Dim LInt_data, LInt_klasse, LInt_Kontenart, LInt_26, LInt_aktuelle_Kontenart As Integer
        Dim LStr_Dateiname As String
        Dim LLst_Monatssummen As New List(Of FIMANMonatsabschlussSummen)

        LInt_AbschlußNummer = 0
        LStr_Dateiname = "F" & Left(LStr_AbschlußBezeichnung, 7) & ".KON"
        Dim LStr_Kontenart As String
        Dim LDou_Saldo_n As Double

        Dim LInt_Quartal_Monat As Integer

        ' A positive quarter falls through both branches, so LInt_Quartal_Monat stays at its
        ' default 0. Quarter rows are therefore stored with month 0, and the monthly grand total
        ' at the end is skipped for them.
        If LInt_Quartal < 0 Then
            LInt_Quartal_Monat = 0
        ElseIf LInt_Quartal = 0 Then
            LInt_Quartal_Monat = LInt_Von_Monat
        End If

        OKON()
        Try
            Info_Zeile("INFO", "Berechne Monatsabschluß für " & LStr_AbschlußBezeichnung, "", False)

            LInt_aktuelle_Kontenart = 0

            Dim LInt_Anzahl_Kontoarten As Integer
            Dim LInt_Kontogruppierung As Integer
            LInt_Anzahl_Kontoarten = FIMANKontenplan.GInt_T_KoAnz(FIMANKontenplan.GInt_Konten_Arten_Gruppe)

            ' One bucket is created per account type with ABSCHLUSS_AUF = 1, each starting at
            ' zero. The loop runs up to and including the count from GInt_T_KoAnz. Types with any
            ' other value get no bucket, and no totals are stored for them.
            For LInt_26 = 0 To LInt_Anzahl_Kontoarten
                If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                    LInt_Kontogruppierung = FIMANKontenplan.T_BilanzGliederung_Art(LInt_26, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                Else
                    LInt_Kontogruppierung = FIMANKontenplan.T_BilanzGliederung_Art(LInt_26, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                End If

                If LInt_Kontogruppierung = 1 Then
                    Dim LObj_Monatsabschluss As New FIMANMonatsabschlussSummen
                    LObj_Monatsabschluss.Kontenart = Konten_List_Nummer(LInt_26)
                    LObj_Monatsabschluss.Nummer = ""
                    LObj_Monatsabschluss.Kurzzeichen = ""
                    LObj_Monatsabschluss.SaldoSoll = 0
                    LObj_Monatsabschluss.SaldoHaben = 0
                    LObj_Monatsabschluss.SummeSoll = 0
                    LObj_Monatsabschluss.SummeHaben = 0
                    LObj_Monatsabschluss.Datum = Now
                    LObj_Monatsabschluss.Waehrung = ""

                    LLst_Monatssummen.Add(LObj_Monatsabschluss)
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MonatsAbschluss22_8", ex, ex.Message, True, True, False)
        End Try

        Try
            FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, LStr_aktuelles_Jahr, "", LSQLServer)
            If Not IsNothing(FIMANKontenplan.KontoDB) Then
                For LInt_klasse = 0 To 9
                    ' The progress bar runs from 0 to GCInt_Max_DB across classes 0 to 9. For
                    ' example, class 3 gives 3 * 100 / 9 = 33.3 and class 9 gives 100.
                    FortschrittsAnzeige(0 + (LInt_klasse * GCInt_Max_DB / 9))

                    ' KontoDB is read as 331 rows (0 to 330) by 10 classes (0 to 9), so the array
                    ' loaded by KontenplanDatenbank_laden must have at least these bounds.
                    For LInt_data = 0 To 330
                        If FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Konto_belegt > 0 Then

                            If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                            Else
                                LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                            End If

                            ' Only accounts with ABSCHLUSS_AUF = 1 are read, which is the same
                            ' filter used to build the buckets.
                            If LInt_Kontenart = 1 Then
                                Dim T_Summen_von_Soll_Haben As TYPE_DEF_TAGESWERTE
                                Dim LStr_Text As String
                                Dim LDat_von, LDat_bis As Date
                                T_Summen_von_Soll_Haben.Waehrung = ""
                                T_Summen_von_Soll_Haben.SOLL = 0
                                T_Summen_von_Soll_Haben.HABEN = 0
                                LStr_Text = ""
                                If LInt_Quartal = 0 Then
                                    Try
                                        ' Dates are built as day.month.year text and parsed with
                                        ' the current culture, so this relies on a day-first date
                                        ' format. The last day of the period comes from
                                        ' GIntF_MonatsLaenge for LInt_Bis_Monat. For example,
                                        ' LInt_Von_Monat 4 and LInt_Bis_Monat 6 cover the 1st of
                                        ' April to the last day of June. A parse or read failure
                                        ' is reported and the loop goes on with the next account.
                                        LDat_von = DateTime.Parse("01." & Helper.Trim(LInt_Von_Monat.ToString) & "." & LStr_aktuelles_Jahr)
                                        LDat_bis = DateTime.Parse(Helper.Trim(FIMANParameter.GIntF_MonatsLaenge(LInt_Bis_Monat).ToString) & "." & Helper.Trim(LInt_Bis_Monat.ToString) & "." & LStr_aktuelles_Jahr)

                                        T_Summen_von_Soll_Haben = Kontolesen(LStr_aktuelles_Jahr,
                                                                     False,
                                                                     FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Nummer,
                                                                     LInt_data,
                                                                     LInt_klasse,
                                                                     LDat_von,
                                                                     LDat_bis,
                                                                     False,
                                                                     False,
                                                                     FIMANDatenbank.GSQLServer,
                                                                     LStr_Text,
                                                                     "")
                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "MonatsAbschluss22_Datum1", ex, ex.Message, True, True, False)
                                    End Try

                                Else
                                    Try
                                        LDat_von = DateTime.Parse("01." & Helper.Trim(LInt_Von_Monat.ToString) & "." & LStr_aktuelles_Jahr)
                                        LDat_bis = DateTime.Parse(Helper.Trim(FIMANParameter.GIntF_MonatsLaenge(LInt_Bis_Monat).ToString) & "." & Helper.Trim(LInt_Bis_Monat.ToString) & "." & LStr_aktuelles_Jahr)

                                        T_Summen_von_Soll_Haben = Kontolesen(LStr_aktuelles_Jahr,
                                                                     False,
                                                                     FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Nummer,
                                                                     LInt_data,
                                                                     LInt_klasse,
                                                                     LDat_von,
                                                                     LDat_bis,
                                                                     False,
                                                                     False,
                                                                     FIMANDatenbank.GSQLServer,
                                                                     LStr_Text,
                                                                     "")
                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "MonatsAbschluss22_Datum2", ex, ex.Message, True, True, False)

                                    End Try
                                End If
                                ' The balance goes to the debit side if it is positive and to the
                                ' credit side if it is negative, never both. For example, SOLL 500
                                ' and HABEN 800 give -300, so BETRAGH is 300 and BETRAGS is 0. A
                                ' zero balance leaves both at 0 and sets the currency to "EUR".
                                LDou_Saldo_n = T_Summen_von_Soll_Haben.SOLL - T_Summen_von_Soll_Haben.HABEN

                                ' T_Monat_Gebucht is module-wide and shared with Monats_Buchen.
                                ' The amounts are reset for every account so that a side not set
                                ' here cannot carry over from the previous account.
                                T_Monat_Gebucht.BETRAGS = 0
                                T_Monat_Gebucht.BETRAGH = 0
                                If LDou_Saldo_n > 0 Then
                                    T_Monat_Gebucht.BETRAGS = LDou_Saldo_n
                                    T_Monat_Gebucht.Waehrung = T_Summen_von_Soll_Haben.Waehrung
                                ElseIf LDou_Saldo_n < 0 Then
                                    T_Monat_Gebucht.BETRAGH = LDou_Saldo_n * (-1)
                                    T_Monat_Gebucht.Waehrung = T_Summen_von_Soll_Haben.Waehrung
                                Else
                                    T_Monat_Gebucht.Waehrung = "EUR"
                                End If

                                ' Accounts are matched to buckets by trimmed type text, not by
                                ' index. An account whose text matches no bucket adds nothing.
                                ' When several accounts match, the bucket's currency is the one
                                ' from the last matching account.
                                For LInt_26 = 0 To LLst_Monatssummen.Count - 1
                                    If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                        LStr_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).TEXT
                                    Else
                                        LStr_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).TEXT
                                    End If

                                    If Helper.Trim(LStr_Kontenart) = Helper.Trim(LLst_Monatssummen(LInt_26).Kontenart) Then
                                        LLst_Monatssummen(LInt_26).SummeSoll = LLst_Monatssummen(LInt_26).SummeSoll + T_Monat_Gebucht.BETRAGS
                                        LLst_Monatssummen(LInt_26).SummeHaben = LLst_Monatssummen(LInt_26).SummeHaben + T_Monat_Gebucht.BETRAGH
                                        LLst_Monatssummen(LInt_26).Datum = Now
                                        LLst_Monatssummen(LInt_26).Waehrung = T_Monat_Gebucht.Waehrung
                                    End If
                                Next

                                If LDou_Saldo_n <> 0 Then LInt_AbschlußNummer = LInt_AbschlußNummer + 1
                            End If

                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MonatsAbschluss22_2", ex, ex.Message, True, True, False)
        End Try


        ' Old rows for the period are deleted before the new ones are added, so a rerun replaces
        ' the totals instead of duplicating them. New rows are written only if the delete reports
        ' success. With LInt_Quartal < 0 and LInt_GuV = 0 no branch matches, LBoo_Löschen stays
        ' False and nothing is stored.
        Try
            Dim LBoo_Löschen As Boolean


            LBoo_Löschen = False
            ' The quarter test comes before the GuV test. With a positive quarter and LInt_GuV =
            ' 1, the quarter rows are deleted, yet the rows are then added with GuV = 1 and month
            ' and quarter 0.
            If LInt_Quartal = 0 And LInt_GuV = 0 Then
                LBoo_Löschen = FIMANMonatsabschlussSummen.DeleteMonat(LStr_aktuelles_Jahr, LInt_Von_Monat, LSQLServer, FIMANMandant.GMandant)
            ElseIf LInt_Quartal > 0 Then
                LBoo_Löschen = FIMANMonatsabschlussSummen.DeleteQuartal(LStr_aktuelles_Jahr, LInt_Quartal, LSQLServer, FIMANMandant.GMandant)
            ElseIf LInt_GuV = 1 Then
                LBoo_Löschen = FIMANMonatsabschlussSummen.DeleteGuV(LStr_aktuelles_Jahr, LSQLServer, FIMANMandant.GMandant)
            End If

            If LBoo_Löschen Then
                For LInt_26 = 0 To LLst_Monatssummen.Count - 1
                    Dim LObj_Monatsabschluss As New FIMANMonatsabschlussSummen
                    ' The list element itself is changed here, so the year, GuV and period fields
                    ' end up on the objects in LLst_Monatssummen, and the grand total below sees
                    ' them.
                    LObj_Monatsabschluss = LLst_Monatssummen(LInt_26)
                    LObj_Monatsabschluss.Buchungsjahr = LStr_aktuelles_Jahr
                    LObj_Monatsabschluss.GuV = LInt_GuV
                    If LInt_GuV = 1 Then
                        LObj_Monatsabschluss.Monat = 0
                        LObj_Monatsabschluss.Quartal = 0
                    Else
                        LObj_Monatsabschluss.Monat = LInt_Quartal_Monat
                        LObj_Monatsabschluss.Quartal = LInt_Quartal
                    End If
                    LObj_Monatsabschluss.Waehrung = LLst_Monatssummen(LInt_26).Waehrung
                    If Not LObj_Monatsabschluss.Add(LSQLServer, FIMANMandant.GMandant) Then
                        Agenten_Speak("Fehler beim Speichern der Monatssumme", "Die Monatssumme konnte nicht gespeichert werden. Jahr:" & LStr_aktuelles_Jahr & " ,Monat:" & LInt_Von_Monat.ToString, True, True, AgentenSpeakIcons.Fehler)
                    End If
                Next
                ' The grand total is kept only for a plain month run, never for quarter,
                ' year-result or month-0 runs. The list sums are added up again here instead of
                ' being read back from the database.
                If LInt_GuV = 0 And LInt_Quartal = 0 And LInt_Quartal_Monat > 0 Then
                    Dim LBoo_Löschen_Summe As Boolean

                    Dim LDou_SummeSoll As Double
                    Dim LDou_SummeHaben As Double
                    Dim LStr_Waehrung As String

                    LBoo_Löschen_Summe = FIMANMonatsabschlussGesamtSummen.DeleteMonat(LStr_aktuelles_Jahr, LInt_Von_Monat, LSQLServer, FIMANMandant.GMandant)

                    If LBoo_Löschen_Summe Then
                        LDou_SummeSoll = 0
                        LDou_SummeHaben = 0
                        LStr_Waehrung = ""
                        ' Currency rule for the grand total: the last non-empty currency wins. An
                        ' entry with both sums above 0 and an empty currency sets "ERR", and "ERR"
                        ' then stays fixed for the rest of the loop. For example, "EUR", then ""
                        ' with debit 10 and credit 5, then "USD" ends as "ERR".
                        For Each LObj_Monat As FIMANMonatsabschlussSummen In LLst_Monatssummen
                            LDou_SummeSoll = LDou_SummeSoll + LObj_Monat.SummeSoll
                            LDou_SummeHaben = LDou_SummeHaben + LObj_Monat.SummeHaben
                            If LStr_Waehrung <> "ERR" Then
                                If LObj_Monat.Waehrung.Trim <> "" Then
                                    LStr_Waehrung = LObj_Monat.Waehrung
                                End If
                                If LObj_Monat.SummeSoll > 0 And LObj_Monat.SummeHaben > 0 Then
                                    If LObj_Monat.Waehrung = "" Then
                                        LStr_Waehrung = "ERR"
                                    End If
                                End If
                            End If
                        Next
                        Dim LObj_MonatsabschlussGesamt As New FIMANMonatsabschlussGesamtSummen
                        LObj_MonatsabschlussGesamt.Buchungsjahr = LStr_aktuelles_Jahr
                        LObj_MonatsabschlussGesamt.Monat = LInt_Quartal_Monat
                        LObj_MonatsabschlussGesamt.SummeSoll = LDou_SummeSoll
                        LObj_MonatsabschlussGesamt.SummeHaben = LDou_SummeHaben
                        LObj_MonatsabschlussGesamt.Datum = Now
                        LObj_MonatsabschlussGesamt.Waehrung = LStr_Waehrung
                        If Not LObj_MonatsabschlussGesamt.Add(LSQLServer, FIMANMandant.GMandant) Then
                            Agenten_Speak("Fehler beim Speichern der Monatsgesamtsumme", "Die Monatsgesamtsumme konnte nicht gespeichert werden. Jahr:" & LStr_aktuelles_Jahr & " ,Monat:" & LInt_Von_Monat.ToString, True, True, AgentenSpeakIcons.Fehler)
                        End If
                    Else
                        Agenten_Speak("Fehler beim Löschen der Monatsgesamtsumme", "Die Monatsgesamtsumme konnte nicht gelöscht werden. Jahr:" & LStr_aktuelles_Jahr & " ,Monat:" & LInt_Von_Monat.ToString, True, True, AgentenSpeakIcons.Fehler)
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MonatsAbschluss22_3", ex, ex.Message, True, True, False)
        End Try
        Info_Zeile("INFO", LStr_AbschlußBezeichnung & " ist berechnet.", "", False)
        FortschrittsAnzeigeOff()
        OKOFF()
    End Sub
    ''' <summary>
    ''' Writes the module-wide T_Monat_Gebucht as record LLon_Datensatz of an already open file. The
    ''' amounts and currency are whatever the last closing calculation left there; only the three
    ''' texts are set here.
    ''' </summary>
    Public Sub Monats_Buchen(ByVal LLon_Datensatz As Long,
                             ByVal LStr_Text1 As String,
                             ByVal LStr_Text2 As String,
                             ByVal LStr_Text3 As String,
                             ByVal LInt_Dateinummer As Integer)
        ' Datei: FMONATE.DAT
        ' Struktur: Monat , Betrag
        T_Monat_Gebucht.Text1 = LStr_Text1
        T_Monat_Gebucht.Text2 = LStr_Text2
        T_Monat_Gebucht.Text3 = LStr_Text3
        Try
            FilePut(LInt_Dateinummer, T_Monat_Gebucht, LLon_Datensatz)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Monats_Buchen", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Public Sub TOP_Secret_ansehen()
        ' The modal flag is set only while the login dialog is shown. User name, password and pool
        ' are cleared first so that earlier input is not shown again.
        FIMANParameter.GBoo_Modale_Ansicht = True
        Zugangs_Berechtigung_abfragen.ÜbergabeTitel = "Willkommen"
        Zugangs_Berechtigung_abfragen.ÜbergabeText = "Geben Sie einen Benutzernamen und ein Kennwort ein, die für dieses System gültig sind."
        Zugangs_Berechtigung_abfragen.UserName = ""
        Zugangs_Berechtigung_abfragen.UserKennwort = ""
        Zugangs_Berechtigung_abfragen.Pool = ""
        Zugangs_Berechtigung_abfragen.ShowDialog()
        FIMANParameter.GBoo_Modale_Ansicht = False

        If Zugangs_Berechtigung_abfragen.UserKennwort = "<TOP_SECRET_PASSWORD>" Then
            OKON()
            Top_Secret_Geheim.Show()
            Vordergrund(Top_Secret_Geheim, VordergrundArt.BringToFront)
            Hauptmenue_MDIForm_Refresh()
            OKOFF()
        Else
            Kein_Zugriff()
        End If
    End Sub

    ''' <summary>
    ''' Opens depreciation management only with the licence, an access code of 10 or less and the
    ''' evaluation right. Without the licence or with a higher code, the call does nothing and shows
    ''' no message.
    ''' </summary>
    Public Sub AFA_aufrufen(ByVal LvFehler As ListView,
                            ByVal LBoo_Neuanlage As Boolean)

        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                    ' If the database is not open yet, this call only opens it for the
                    ' depreciation module and does not show the window itself.
                    If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then
                        FIMANDatenbank.GSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False,
                                                            True,
                                                            ENU_FORMMODULE.FiBu_AFA,
                                                            LvFehler, LBoo_Neuanlage)
                    Else
                        AFA_Verwaltung.MdiParent = Hauptmenue_MDIForm
                        AFA_Verwaltung.WindowState = FormWindowState.Maximized
                        AFA_Verwaltung.Show()
                    End If
                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Recalculates the module-wide balance-sheet key figures. LInt_Monat = 0 covers the whole year
    ''' from the balance list. A positive month covers only that month. A negative month only resets
    ''' the sums. Once GInt_AbSchluss is non-zero, only a message is shown and every figure keeps
    ''' its previous value.
    ''' </summary>
    Public Sub Kennzahlen_Ermitteln(ByVal LStr_Buchungsjahr As String, ByVal LInt_Monat As Integer, ByVal LSQLServer As SQLDatenbank)

        Dim LInt_data, LInt_Kontenart, LInt_klasse As Integer
        Dim LStr_Kontenart2 As String
        Dim LDou_Saldo_n As Double
        ' The figures are reset here, but altes_Kapital, neues_Kapital and neuer_Gewinn are not.
        ' Those three are set from the sums at the end.
        If FIBU_Global.GInt_AbSchluss = 0 Then
            OKON()
            Try
                GDou_BILANZKENNZAHL_Summe_Aktiv_Konten = 0
                GDou_BILANZKENNZAHL_Summe_Passiv_Konten = 0
                GDou_BILANZKENNZAHL_Ertrag = 0
                GDou_BILANZKENNZAHL_Aufwand = 0
                GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = 0
                GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = 0
                GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen = 0
                GDou_BILANZKENNZAHL_Summe_langfr_Forderungen = 0
                GDou_BILANZKENNZAHL_Summe_Bankkonten = 0
                GDou_BILANZKENNZAHL_Summe_Kassenkonten = 0
                GDou_BILANZKENNZAHL_Summe_Umsatzerlöse = 0
                GDou_BILANZKENNZAHL_Summe_Materialeinsatz = 0
                GDou_BILANZKENNZAHL_Summe_Personalkosten = 0
                GDou_BILANZKENNZAHL_Summe_AFA = 0
                GDou_BILANZKENNZAHL_Summe_sonst_betr_Aufwendungen = 0
                GDou_BILANZKENNZAHL_Summe_Zinsaufwendungen = 0
                GDou_BILANZKENNZAHL_Summe_Gewinn_Verlust = 0

                If LInt_Monat = 0 Then
                    ' The chart of accounts is loaded for GStr_BuchungsJahr, while the sums are
                    ' read for LStr_Buchungsjahr.
                    FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", LSQLServer)
                    If Not IsNothing(FIMANKontenplan.KontoDB) Then
                        For LInt_klasse = 0 To 9
                            FortschrittsAnzeige(0 + (LInt_klasse * GCInt_Max_DB / 9))

                            For LInt_data = 0 To 330
                                If SaldenListe_Summen_ermitteln(LStr_Buchungsjahr,
                                                                LInt_data,
                                                                LInt_klasse) Then
                                    LDou_Saldo_n = T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN
                                Else
                                    LDou_Saldo_n = 0
                                End If

                                If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                    LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                                Else
                                    LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                                End If
                                ' ABSCHLUSS_AUF 0 marks a balance-sheet account: a positive
                                ' balance counts as assets, and zero or negative counts as
                                ' liabilities by its absolute value. Value 1 marks a
                                ' profit-and-loss account: positive counts as expense, otherwise
                                ' as income.
                                If LInt_Kontenart = 0 Then
                                    If LDou_Saldo_n > 0 Then
                                        GDou_BILANZKENNZAHL_Summe_Aktiv_Konten = GDou_BILANZKENNZAHL_Summe_Aktiv_Konten + LDou_Saldo_n
                                    Else
                                        GDou_BILANZKENNZAHL_Summe_Passiv_Konten = GDou_BILANZKENNZAHL_Summe_Passiv_Konten + Abs(LDou_Saldo_n)
                                    End If
                                ElseIf LInt_Kontenart = 1 Then
                                    If LDou_Saldo_n > 0 Then
                                        GDou_BILANZKENNZAHL_Aufwand = GDou_BILANZKENNZAHL_Aufwand + Abs(LDou_Saldo_n)
                                    Else
                                        GDou_BILANZKENNZAHL_Ertrag = GDou_BILANZKENNZAHL_Ertrag + Abs(LDou_Saldo_n)
                                    End If
                                End If
                                If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                    LStr_Kontenart2 = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ART2
                                Else
                                    LStr_Kontenart2 = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ART2
                                End If
                                ' Unlike the totals above, these category sums keep the sign of
                                ' the balance, so a credit balance lowers them.
                                If LStr_Kontenart2 = "00100" Then
                                    GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00101" Then
                                    GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00010" Then
                                    GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen = GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00011" Then
                                    GDou_BILANZKENNZAHL_Summe_langfr_Forderungen = GDou_BILANZKENNZAHL_Summe_langfr_Forderungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01001" Then
                                    GDou_BILANZKENNZAHL_Summe_Bankkonten = GDou_BILANZKENNZAHL_Summe_Bankkonten + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01000" Then
                                    GDou_BILANZKENNZAHL_Summe_Kassenkonten = GDou_BILANZKENNZAHL_Summe_Kassenkonten + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01010" Then
                                    GDou_BILANZKENNZAHL_Summe_Umsatzerlöse = GDou_BILANZKENNZAHL_Summe_Umsatzerlöse + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01011" Then
                                    GDou_BILANZKENNZAHL_Summe_Materialeinsatz = GDou_BILANZKENNZAHL_Summe_Materialeinsatz + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01100" Then
                                    GDou_BILANZKENNZAHL_Summe_Personalkosten = GDou_BILANZKENNZAHL_Summe_Personalkosten + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01101" Then
                                    GDou_BILANZKENNZAHL_Summe_AFA = GDou_BILANZKENNZAHL_Summe_AFA + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01111" Then
                                    GDou_BILANZKENNZAHL_Summe_sonst_betr_Aufwendungen = GDou_BILANZKENNZAHL_Summe_sonst_betr_Aufwendungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "10000" Then
                                    GDou_BILANZKENNZAHL_Summe_Zinsaufwendungen = GDou_BILANZKENNZAHL_Summe_Zinsaufwendungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "10001" Then
                                    GDou_BILANZKENNZAHL_Summe_Gewinn_Verlust = GDou_BILANZKENNZAHL_Summe_Gewinn_Verlust + LDou_Saldo_n
                                End If
                            Next
                        Next
                    End If
                ElseIf LInt_Monat > 0 Then
                    ' The month path uses the chart of accounts already in memory and does not
                    ' reload it. It fills only the six balance-sheet categories, so the revenue,
                    ' material, personnel, depreciation, other-expense, interest and profit
                    ' categories stay 0 for a single month.
                    For LInt_klasse = 0 To 9
                        FortschrittsAnzeige(0 + (LInt_klasse * GCInt_Max_DB / 9))

                        For LInt_data = 0 To 330
                            If Not IsNothing(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse)) Then

                                ' Accounts not in use get zero sums, so they add nothing to any
                                ' total.
                                If FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Konto_belegt = 1 Then
                                    Dim T_Summen_von_Soll_Haben As TYPE_DEF_TAGESWERTE
                                    Dim LDat_von, LDat_bis As Date

                                    LDat_von = DateTime.Parse("01." & Helper.Trim(LInt_Monat.ToString) & "." & LStr_Buchungsjahr)
                                    LDat_bis = DateTime.Parse(Helper.Trim(FIMANParameter.GIntF_MonatsLaenge(LInt_Monat).ToString) & "." & Helper.Trim(LInt_Monat.ToString) & "." & LStr_Buchungsjahr)
                                    T_Summen_von_Soll_Haben = Kontolesen(LStr_Buchungsjahr,
                                                                     True,
                                                                      "",
                                                                      LInt_data,
                                                                      LInt_klasse,
                                                                      LDat_von,
                                                                      LDat_bis,
                                                                      True,
                                                                      False,
                                                                      FIMANDatenbank.GSQLServer,
                                                                      "",
                                                                      "")
                                    T_SaldenListe_Saldo.SUMME_SOLL = T_Summen_von_Soll_Haben.SOLL
                                    T_SaldenListe_Saldo.SUMME_HABEN = T_Summen_von_Soll_Haben.HABEN
                                Else
                                    T_SaldenListe_Saldo.SUMME_SOLL = 0
                                    T_SaldenListe_Saldo.SUMME_HABEN = 0
                                    T_SaldenListe_Saldo.SALDO_SOLL = 0
                                    T_SaldenListe_Saldo.SALDO_HABEN = 0
                                End If
                                LDou_Saldo_n = T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN

                                If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                    LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                                Else
                                    LInt_Kontenart = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                                End If
                                If LInt_Kontenart = 0 Then
                                    If LDou_Saldo_n > 0 Then
                                        GDou_BILANZKENNZAHL_Summe_Aktiv_Konten = GDou_BILANZKENNZAHL_Summe_Aktiv_Konten + LDou_Saldo_n
                                    Else
                                        GDou_BILANZKENNZAHL_Summe_Passiv_Konten = GDou_BILANZKENNZAHL_Summe_Passiv_Konten + Abs(LDou_Saldo_n)
                                    End If
                                ElseIf LInt_Kontenart = 1 Then
                                    If LDou_Saldo_n > 0 Then
                                        GDou_BILANZKENNZAHL_Aufwand = GDou_BILANZKENNZAHL_Aufwand + Abs(LDou_Saldo_n)
                                    Else
                                        GDou_BILANZKENNZAHL_Ertrag = GDou_BILANZKENNZAHL_Ertrag + Abs(LDou_Saldo_n)
                                    End If
                                End If
                                If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                    LStr_Kontenart2 = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ART2
                                Else
                                    LStr_Kontenart2 = FIMANKontenplan.T_BilanzGliederung_Art(FIMANKontenplan.KontoDB(LInt_data, LInt_klasse).Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).ART2
                                End If
                                If LStr_Kontenart2 = "00100" Then
                                    GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00101" Then
                                    GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00010" Then
                                    GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen = GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "00011" Then
                                    GDou_BILANZKENNZAHL_Summe_langfr_Forderungen = GDou_BILANZKENNZAHL_Summe_langfr_Forderungen + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01001" Then
                                    GDou_BILANZKENNZAHL_Summe_Bankkonten = GDou_BILANZKENNZAHL_Summe_Bankkonten + LDou_Saldo_n
                                ElseIf LStr_Kontenart2 = "01000" Then
                                    GDou_BILANZKENNZAHL_Summe_Kassenkonten = GDou_BILANZKENNZAHL_Summe_Kassenkonten + LDou_Saldo_n
                                End If
                            Else
                                Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_data.ToString & " / Klasse:" & LInt_klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                            End If
                        Next
                    Next

                End If
                ' neuer_Gewinn is the absolute difference between the asset and liability totals
                ' and is never negative. For example, assets 1200 and liabilities 1500 give 300.
                If GDou_BILANZKENNZAHL_Summe_Aktiv_Konten > GDou_BILANZKENNZAHL_Summe_Passiv_Konten Then
                    GDou_BILANZKENNZAHL_neuer_Gewinn = GDou_BILANZKENNZAHL_Summe_Aktiv_Konten - GDou_BILANZKENNZAHL_Summe_Passiv_Konten
                Else
                    GDou_BILANZKENNZAHL_neuer_Gewinn = GDou_BILANZKENNZAHL_Summe_Passiv_Konten - GDou_BILANZKENNZAHL_Summe_Aktiv_Konten
                End If
                ' Zero is replaced by 0.01, so altes_Kapital and Aufwand are never zero after this
                ' point and a division by them cannot be by zero.
                If GDou_BILANZKENNZAHL_altes_Kapital = 0 Then
                    GDou_BILANZKENNZAHL_altes_Kapital = 0.01
                End If
                If GDou_BILANZKENNZAHL_Aufwand = 0 Then
                    GDou_BILANZKENNZAHL_Aufwand = 0.01
                End If
                ' For example, altes_Kapital 0 (raised to 0.01), assets 1200 and liabilities 1500
                ' give 0.01 + 1200 - 1500 = -299.99.
                GDou_BILANZKENNZAHL_neues_Kapital = GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_Aktiv_Konten - GDou_BILANZKENNZAHL_Summe_Passiv_Konten
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Kennzahlen_Ermitteln", ex, ex.Message, True, True, False)
            End Try
            FortschrittsAnzeigeOff()
            OKOFF()

        Else
            MsgBox("Jahresabschluß wurde bereits ausgeführt. Es werden darum die Vorjahresabschluß-Daten übernommen !", MsgBoxStyle.Information, "Bilanzkennzahlen")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same licence and access checks as AFA_aufrufen. Only a missing evaluation right
    ''' shows the no-access message; the other checks fail silently.
    ''' </summary>
    Public Sub BilanzkennZahlen_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                    BilanzKennZahlen_auflisten.MdiParent = Hauptmenue_MDIForm
                    BilanzKennZahlen_auflisten.WindowState = FormWindowState.Maximized
                    BilanzKennZahlen_auflisten.Show()
                    Vordergrund(BilanzKennZahlen_auflisten, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub


End Module
