Imports System.Drawing.Printing
Imports System.Web.UI
Imports System.Windows.Forms
Imports FIMAN.FIMANKontenplan
Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIMANMandant
Imports FIMAN.FIMANParameter

Partial Module FIBU_Modul
    Function KontenplanDatenbank_suchen(LStr_Buchungsjahr As String, LStr_Suchbegriff As String, LSQLServer As SQLDatenbank) As Boolean
        Info_Zeile("INFO", "suche " & LStr_Suchbegriff & " im Kontenplan", "", False)
        ' In VB, Nothing compares equal to "", so a null search term becomes "" here and Trim
        ' below cannot fail on it.
        If LStr_Suchbegriff = vbNullString Then
            LStr_Suchbegriff = ""
        End If

        Dim neu As Boolean = False

        ' Bounds 330 and 9 must match the loops below, which index KontoDB as (row 0–330, class
        ' 0–9).
        KontoDB = ReadListeNummer(LStr_Suchbegriff, LStr_Buchungsjahr, 330, 9, KontoDB, GSQLServer, GMandant)
        Try
            For i As Integer = 0 To 9
                For k As Integer = 0 To 330
                    Try
                        ' An error on one entry is reported and the scan goes on with the next
                        ' one.
                        If Not IsNothing(KontoDB(k, i)) Then
                            If Not IsNothing(KontoDB(k, i).Nummer) Then
                                ' The scan never stops at a hit, so with duplicate numbers the
                                ' last match in class-then-row order sets the globals. With no
                                ' match the globals keep their previous values, so check the
                                ' return value first.
                                If Trim(KontoDB(k, i).Nummer) = Trim(LStr_Suchbegriff) Then
                                    GInt_Konto_Suche_Zeile = CInt(k)
                                    GInt_Konto_Suche_Klasse = i
                                    neu = True
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Anzeige("ERROR", "KontenplanDatenbank_suchen2", ex, ex.Message, True, True, False)
                    End Try
                Next
            Next
        Catch ex As Exception
            Anzeige("ERROR", "KontenplanDatenbank_suchen", ex, ex.Message, True, True, False)
            neu = False
        End Try

        Info_Zeile("", "", "", False)

        Return neu

    End Function
    Function HBCIKonto_inKontenplan_suchen(LStr_Buchungsjahr As String, LStr_Suchbegriff As String, LSQLServer As SQLDatenbank) As FIMANKontenplan
        Info_Zeile("INFO", "suche " & LStr_Suchbegriff & " im Kontenplan", "", False)
        If LStr_Suchbegriff = vbNullString Then
            LStr_Suchbegriff = ""
        End If
        Dim IBAN_Konto = New FIMANKontenplan

        ' A blank term skips the read, so KontoDB keeps what it held and an empty FIMANKontenplan
        ' is returned. Callers cannot tell a blank term from a term that was not found.
        If Trim(LStr_Suchbegriff) <> "" Then

            KontoDB = ReadListeNummer(LStr_Suchbegriff, LStr_Buchungsjahr, 330, 9, KontoDB, GSQLServer, GMandant)
            Try
                For i As Integer = 0 To 9
                    For k As Integer = 0 To 330
                        Try
                            If Not IsNothing(KontoDB(k, i)) Then
                                If Not IsNothing(KontoDB(k, i).BankingHBCI_Text) Then
                                    ' The last match wins, as in KontenplanDatenbank_suchen.
                                    If Trim(KontoDB(k, i).BankingHBCI_Text) = Trim(LStr_Suchbegriff) Then
                                        IBAN_Konto = KontoDB(k, i)
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            Anzeige("ERROR", "KontenplanDatenbank_suchen2", ex, ex.Message, True, True, False)
                        End Try
                    Next
                Next
            Catch ex As Exception
                Anzeige("ERROR", "KontenplanDatenbank_suchen", ex, ex.Message, True, True, False)
            End Try

        End If

        Info_Zeile("", "", "", False)

        Return IBAN_Konto

    End Function
    ''' <summary>
    ''' If the read throws, the list passed in is returned unchanged.
    ''' </summary>
    Function KontenplanDatenbank_laden(KontenplanListe(,) As FIMANKontenplan, LStr_Buchungsjahr As String, LStr_Suchbegriff As String, LSQLServer As SQLDatenbank) As FIMANKontenplan(,)
        Info_Zeile("INFO", "Kontenplan wird geladen", "", False)
        Try
            Dim neu As Boolean = False
            'KontoPlan wird geladen

            KontenplanListe = ReadListeNamen1(LStr_Suchbegriff, LStr_Buchungsjahr, 330, 9, KontenplanListe, GSQLServer, GMandant)

        Catch ex As Exception
            Anzeige("ERROR", "KontenplanDatenbank_laden", ex, ex.Message, True, True, False)
        End Try

        OKOFF()
        Info_Zeile("", "", "", False)
        Return KontenplanListe
    End Function
    ''' <summary>
    ''' Resets all 331 × 10 entries. Klasse takes the column index and Anlegen the current time, so
    ''' even empty entries carry a class and a creation date.
    ''' </summary>
    Sub Kontenplan_neu()
        For i As Integer = 0 To 330
            Info_Zeile("INFO", "Zeile: " & CStr(i), "", False)
            For k As Integer = 0 To 9
                KontenPlan(i, k).Nummer = ""
                KontenPlan(i, k).Kurzzeichen = ""
                KontenPlan(i, k).Namen1 = ""
                KontenPlan(i, k).Namen2 = ""
                KontenPlan(i, k).Namen3 = ""
                KontenPlan(i, k).Unterkonto = ""
                KontenPlan(i, k).Anlegen = Now
                KontenPlan(i, k).Klasse = k
                KontenPlan(i, k).Konto_belegt = 0
                KontenPlan(i, k).Kontenart_Gliederung_einfach = 0
                KontenPlan(i, k).Steuerkennung = False
                KontenPlan(i, k).Kontenart_Gliederung_komplex = 0
                KontenPlan(i, k).Erloesberichtigung = ""
                KontenPlan(i, k).UST_Jahresmeldung_Kennung = 0
                KontenPlan(i, k).UST_Jahresmeldung_Spalte = 0

                KontenPlan(i, k).Adresse = "" '3.0
                KontenPlan(i, k).UST_Voranmeldung_Kennung = 0
                KontenPlan(i, k).Bank = ""
                KontenPlan(i, k).BLZ = ""
                KontenPlan(i, k).Kontonummer = ""
                KontenPlan(i, k).Online = False
                KontenPlan(i, k).BankingPinTan_Text = ""
                KontenPlan(i, k).BankingPinTan = False
                KontenPlan(i, k).BankingHBCI_Text = ""
                KontenPlan(i, k).BankingHBCI = False
                KontenPlan(i, k).BankingDTA_Text = ""
                KontenPlan(i, k).BankingDTA = False

                KontenPlan(i, k).Sparkonto = False 'KPL-4.0
                KontenPlan(i, k).KontoSperre = False

            Next
        Next
    End Sub
    Sub Kontenplan_laden(LStr_Datei_Name As String)

        OKON()
        Dim neu As Integer
        Dim Text As String
        Dim Kol1 As Integer
        Dim Kol2 As Integer
        Dim Zeile As Integer
        Dim Spalte As Integer
        'Suffix wird abgespalten,wenn nötig
        Dim pos As Integer = InStrRev(LStr_Datei_Name, ".")
        ' The cut is at the last dot of the file name, then ".KPL" is appended.
        ' "C:\Daten\plan.KPL" becomes "C:\Daten\plan", and "C:\a.b\plan.KPL" becomes "C:\a.b\plan".
        If pos > InStrRev(LStr_Datei_Name, "\") Then
            LStr_Datei_Name = Left(LStr_Datei_Name, pos - 1)
        End If
        'Datei testen
        Dim Test_Ok As Boolean = Disk_Test2(LStr_Datei_Name & ".KPL", True)

        ' When the file test fails nothing is reset or read, so the chart already in memory stays
        ' unchanged.
        If Not Test_Ok Then
        Else
            'Daten laden

            Try

                'Liste löschen
                Kontenplan_neu()
                'Dies Spalten bestimmen sich aus Kontenplan - Datei-header
                neu = FreeFile()
                'Datei schliessen
                FileClose(neu)
                'datei öffnen
                FileOpen(neu, LStr_Datei_Name & ".KPL", OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
                'Datei sperren
                Lock(neu)
                'version
                Dim Version As String = LineInput(neu)

                ' Versions are compared as text, character by character, so each gate below holds
                ' only while the major number stays a single digit. Older files skip the later
                ' blocks, and those fields keep the values Kontenplan_neu just set.
                If Version >= "KONTENPLAN-1.0" Then

                    Text = LineInput(neu)
                    Kol1 = ConvertToInteger(Text)

                    Text = LineInput(neu)
                    Kol2 = ConvertToInteger(Text)

                    If Version >= "KONTENPLAN-2.0" Then
                        GStr_KP__KontenPlanName = LineInput(neu)
                    End If

                    ' The header values Kol1 and Kol2 set the bounds, not the array size. Both
                    ' bounds are inclusive, so a header of 330 and 9 reads 331 × 10 entries. Each
                    ' field is one line in a fixed order, and one missing line shifts every later
                    ' field.
                    For Zeile = 0 To Kol1
                        Info_Zeile("INFO", "Zeile: " & CStr(Zeile), "", False)
                        For Spalte = 0 To Kol2
                            KontenPlan(Zeile, Spalte).Nummer = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Kurzzeichen = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Namen1 = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Namen2 = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Namen3 = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Unterkonto = LineInput(neu)
                            ' Implicit text-to-date conversion, read with the current culture's
                            ' date format.
                            KontenPlan(Zeile, Spalte).Anlegen = LineInput(neu)

                            Text = LineInput(neu)
                            ' Val yields 0 for non-numeric text. A value outside the Short range
                            ' makes CShort throw, which ends the load with the chart only partly
                            ' filled, because it was cleared first.
                            KontenPlan(Zeile, Spalte).Klasse = CShort(Val(Text))
                            Text = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Konto_belegt = CShort(Val(Text))
                            Text = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Kontenart_Gliederung_einfach = CShort(Val(Text))
                            Text = LineInput(neu)
                            ' Implicit conversion from text: "True", "False" or a number are
                            ' accepted, and anything else throws and ends the load.
                            KontenPlan(Zeile, Spalte).Steuerkennung = Text
                            Text = LineInput(neu)
                            KontenPlan(Zeile, Spalte).Kontenart_Gliederung_komplex = CShort(Val(Text))
                            If Version >= "KONTENPLAN-2.0" Then

                                KontenPlan(Zeile, Spalte).Erloesberichtigung = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).UST_Jahresmeldung_Kennung = CShort(Val(Text))
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).UST_Jahresmeldung_Spalte = CShort(Val(Text))
                            End If
                            If Version >= "KONTENPLAN-3.0" Then

                                KontenPlan(Zeile, Spalte).Adresse = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).UST_Voranmeldung_Kennung = CShort(Val(Text))

                                KontenPlan(Zeile, Spalte).Bank = LineInput(neu)
                                KontenPlan(Zeile, Spalte).BLZ = LineInput(neu)
                                KontenPlan(Zeile, Spalte).Kontonummer = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).Online = ConvertToBoolean(Text)

                                KontenPlan(Zeile, Spalte).BankingPinTan_Text = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).BankingPinTan = ConvertToBoolean(Text)

                                KontenPlan(Zeile, Spalte).BankingHBCI_Text = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).BankingHBCI = ConvertToBoolean(Text)

                                KontenPlan(Zeile, Spalte).BankingDTA_Text = LineInput(neu)
                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).BankingDTA = ConvertToBoolean(Text)
                            End If
                            If Version >= "KONTENPLAN-4.0" Then

                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).Sparkonto = ConvertToBoolean(Text)
                            Else
                                KontenPlan(Zeile, Spalte).Sparkonto = False
                            End If
                            If Version >= "KONTENPLAN-5.0" Then

                                Text = LineInput(neu)
                                KontenPlan(Zeile, Spalte).KontoSperre = ConvertToBoolean(Text)
                            Else
                                KontenPlan(Zeile, Spalte).KontoSperre = False
                            End If
                        Next
                    Next
                End If
                'Datei entsperren
                Unlock(neu)
                'Datei schliessen
                FileClose(neu)


            Catch ex As Exception
                Anzeige("ERROR", "kp_laden", ex, ex.Message, True, True, False)
                If neu > 0 Then FileClose(neu)

            End Try

        End If

        OKOFF()

    End Sub
    Sub Kontenarten_load2()

        Dim openFileDialog1 As New OpenFileDialog()

        With openFileDialog1
            .Title = "Kontenplan öffnen..."
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            .Filter = "Konten-Arten|*.ART|Alle Dateien|*.*"
            .Multiselect = False
            .SupportMultiDottedExtensions = True
        End With

        Dim ok_ As DialogResult = openFileDialog1.ShowDialog()

        Dim Kol1 As Integer
        Dim Kol2 As Integer

        Dim Spalte As Integer
        ' On cancel nothing is read, but OKOFF still runs at the end.
        If ok_ = DialogResult.OK Then
            ' Kept in the module field, so the stripped name stays available after this call.
            GStr_Datei_Name = openFileDialog1.FileName
            'Suffix wird abgespalten,wenn nötig
            Dim Text As String
            Dim neu As Integer

            OKON()

            Dim pos As Integer = InStrRev(GStr_Datei_Name, ".")
            If pos > InStrRev(GStr_Datei_Name, "\") Then
                GStr_Datei_Name = Left(GStr_Datei_Name, pos - 1)
            End If
            'Datei testen
            Dim Test_Ok = Disk_Test2(GStr_Datei_Name & ".ART", False)

            If Not Test_Ok Then
            Else
                'Daten laden

                Try
                    neu = FreeFile()
                    'Datei schliessen
                    FileClose(neu)
                    'datei öffnen
                    FileOpen(neu, GStr_Datei_Name & ".ART", OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
                    'Datei sperren
                    Lock(neu)
                    'version
                    Dim Version = LineInput(neu)
                    ' Compared as text, as with the chart versions. The tables are not cleared
                    ' first, so a KONTENARTEN4 file leaves BERECHNUNG, INDEX1, POS_KONTENPLAN and
                    ' BERECH1 as they were before.
                    If Version >= "KONTENARTEN4" Then
                        'Dies Spalten bestimmen sich aus Kontenplan - Datei-header

                        Text = LineInput(neu)
                        ' Counts for column 0 and column 1 of T_BilanzGliederung_Art_Export.
                        GInt_T_KoAnz_list(0) = ConvertToInteger(Text)

                        Text = LineInput(neu)
                        GInt_T_KoAnz_list(1) = ConvertToInteger(Text)

                        Text = LineInput(neu)
                        T_Nichtkonten_Arten(0) = ConvertToInteger(Text)

                        Text = LineInput(neu)
                        T_Nichtkonten_Arten(1) = ConvertToInteger(Text)

                        Text = LineInput(neu)
                        GInt_List_Konten_Arten_Gruppe = ConvertToInteger(Text)

                        For i As Integer = 0 To 1
                            ' The count from the header is an inclusive upper bound: a count of 5
                            ' reads six entries for that column.
                            For j As Integer = 0 To GInt_T_KoAnz_list(i)
                                T_BilanzGliederung_Art_Export(j, i).TEXT = LineInput(neu)

                                Text = LineInput(neu)
                                T_BilanzGliederung_Art_Export(j, i).ABSCHLUSS_AUF = ConvertToInteger(Text)

                                T_BilanzGliederung_Art_Export(j, i).ART2 = LineInput(neu)

                                Text = LineInput(neu)
                                T_BilanzGliederung_Art_Export(j, i).ART3 = ConvertToInteger(Text)

                                T_BilanzGliederung_Art_Export(j, i).INFO = LineInput(neu)

                                Text = LineInput(neu)
                                T_BilanzGliederung_Art_Export(j, i).KOMMENTAR = ConvertToInteger(Text)

                                If Version >= "KONTENARTEN5" Then

                                    Text = LineInput(neu)
                                    T_BilanzGliederung_Art_Export(j, i).BERECHNUNG = ConvertToInteger(Text)

                                    Text = LineInput(neu)
                                    T_BilanzGliederung_Art_Export(j, i).INDEX1 = ConvertToInteger(Text)

                                    Text = LineInput(neu)
                                    T_BilanzGliederung_Art_Export(j, i).POS_KONTENPLAN = ConvertToInteger(Text)

                                    Text = LineInput(neu)
                                    T_BilanzGliederung_Art_Export(j, i).BERECH1 = ConvertToBoolean(Text)

                                End If

                            Next
                        Next

                    End If
                    'Datei entsperren
                    Unlock(neu)
                    'Datei schliessen
                    FileClose(neu)
                Catch ex As Exception
                    Anzeige("ERROR", "Ko_arten_load2", ex, ex.Message, True, True, False)
                    If neu > 0 Then FileClose(neu)
                End Try
            End If

        End If
        OKOFF()

    End Sub

    Function Konto_KassenKonto_anzeigen() As String
        ' Uses the same (row, class) index order as KontoDB in the searches above.
        Konto_KassenKonto_anzeigen = KontoDB(GInt_KassenKonto_Zeile, GInt_KassenKonto_Klasse).Nummer
    End Function
    Sub Kreditoren_hinzufuegen(Verbindlichkeit As FIMANOpK)
        Dim GOpKOK As Boolean = Verbindlichkeit.Add(GSQLServer, GMandant)
        ' On failure only the message is shown; the caller gets no result.
        If Not GOpKOK Then
            Agenten_Speak("Verbindlichkeit speichern", "Die Verbindlichkeit konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If


    End Sub
    Function Kreditoren_uebernehmen(LStr_Beleg As String, LDat_ForderungsDatum As Date, LDat_TerminDatum As Date, LStr_Bemerkung As String, LDou_Betrag As Double, LStr_Kundennummer As String, LInt_Adresse_Schluessel As Integer, LDou_Zahlungen As Double, LInt_Mahnstufe As Integer) As FIMANOpK
        ' Only builds the object; nothing is stored until Kreditoren_hinzufuegen calls Add. KD
        ' receives LStr_Kundennummer.
        Kreditoren_uebernehmen = New FIMANOpK
        Kreditoren_uebernehmen.Beleg = LStr_Beleg
        Kreditoren_uebernehmen.Forderungsdatum = LDat_ForderungsDatum
        Kreditoren_uebernehmen.Termindatum = LDat_TerminDatum
        Kreditoren_uebernehmen.Bemerkung = LStr_Bemerkung
        Kreditoren_uebernehmen.Betrag = LDou_Betrag
        Kreditoren_uebernehmen.KD = LStr_Kundennummer
        Kreditoren_uebernehmen.Adresse_Schluessel = LInt_Adresse_Schluessel
        Kreditoren_uebernehmen.Zahlungen = LDou_Zahlungen
        Kreditoren_uebernehmen.Mahnstufe = LInt_Mahnstufe
        Return Kreditoren_uebernehmen
    End Function

    ''' <summary>
    ''' Books a reminder for a receivable. The second argument is always the standard time from
    ''' GDat_Standard_Uhrzeit.
    ''' </summary>
    Sub OPD_Termine(LStr_Termin_Text1 As String, LStr_Termin_Text2 As String, LStr_Termin_ZusatzText As String, LDat_Termin_Datum As Date, LDat_Termin_Uhrzeit As Date)

        ' Both texts must not be Nothing, since TrimEnd is called on them. Trailing blanks are
        ' dropped and one space joins them: "Meier   " and "R-12" give "Meier R-12".
        Dim LStr_Termin_Text = LStr_Termin_Text1.TrimEnd & Space(1) & LStr_Termin_Text2.TrimEnd
        ' No space follows the colon: a ZusatzText of "R-12" gives "Forderung:R-12".
        Dim LStr_Termin_Notizen = "Forderung:" & LStr_Termin_ZusatzText

        Termine_hinzufuegen2(LDat_Termin_Datum,
                             CDate(GDat_Standard_Uhrzeit),
                             LStr_Termin_Text,
                             LStr_Termin_Notizen,
                             LDat_Termin_Datum,
                             LDat_Termin_Uhrzeit, 2, True)
    End Sub
    Sub OPK_Termine(LStr_Termin_Text1 As String, LStr_Termin_Text2 As String, LStr_Termin_ZusatzText As String, LDat_Termin_Datum As Date, LDat_Termin_Uhrzeit As Date)

        Dim LStr_Termin_Text = LStr_Termin_Text1.TrimEnd & Space(1) & LStr_Termin_Text2.TrimEnd
        ' Same rules as OPD_Termine, with the "Verbindlichkeit:" prefix.
        Dim LStr_Termin_Notizen = "Verbindlichkeit:" & LStr_Termin_ZusatzText

        Termine_hinzufuegen2(LDat_Termin_Datum,
                             CDate(GDat_Standard_Uhrzeit),
                             LStr_Termin_Text,
                             LStr_Termin_Notizen,
                             LDat_Termin_Datum,
                             LDat_Termin_Uhrzeit, 3, True)
    End Sub

End Module
