Option Explicit On

Imports FIMANFassade
Imports FIMAN_PrintListViewVB

Partial Module Internet_Kurs_Modul

#Region "Variablen Definition"

#End Region

#Region "KGV DataTable"

    Public Sub Import_KGVDataTable(ByVal LStrSQL As String, ByVal LBoo_EinlesenKorrekt As Boolean, ByVal LInt_ImportFenster As ImportFenster, ByVal Protokoll As FIMANProtokoll,
                                     ByVal DTImport As DataTable,
                                     ByVal LvGitter_ImportListe As ListView, ByVal LDou_Anzahl_Import_Gesamt As Double, ByVal LStr_File_Name As String,
                                     ByVal LStr_Anbieter As String, ByVal LDat_letztes_ImportDatum As DateTime,
                                     ByVal LSQLServer As SQLDatenbank)
        Dim LDou_Anzahl_Import As Double = 0

        Try
            If LBoo_EinlesenKorrekt = True Then
                Prozent_Anzeige(LInt_ImportFenster, "Import-Beginn für KGV", 30, Protokoll)
                Hauptprotokoll_anzeigen("Import-KGV", Protokoll, "KGV importieren: " & LStr_Anbieter, AgentenSpeakIcons.Information)

                Dim LDTS_Gesamt As New DataSet
                ' A DataTable can belong to only one DataSet; if DTImport already has one, Add
                ' throws and the Catch below marks the import as failed.
                LDTS_Gesamt.Tables.Add(DTImport)

                Wait(1)

                ' A negative count signals failure; 0 rows still counts as a correct import.
                LDou_Anzahl_Import = FIMANAktienKGV.SaveDataTableKGV(DTImport, LStrSQL, LSQLServer, FIMANMandant.GMandant)

                If LDou_Anzahl_Import >= 0 Then
                    LBoo_EinlesenKorrekt = True
                Else
                    LBoo_EinlesenKorrekt = False
                    Hauptprotokoll_anzeigen("Import-KGV", Protokoll, "Die Datei " & LStr_File_Name & " wurde zwar erkannt, aber beim Import konnten die Werte nicht übernommen werden.", AgentenSpeakIcons.Achtung)
                End If
                Prozent_Anzeige(LInt_ImportFenster, "Import-Ende für KGV", 100, Protokoll)
            Else
                LBoo_EinlesenKorrekt = False
                Hauptprotokoll_anzeigen("Import-KGV", Protokoll, "Die Datei " & LStr_File_Name & " konnte nicht eingelesen werden.", AgentenSpeakIcons.Achtung)
            End If
        Catch ex As Exception
            LBoo_EinlesenKorrekt = False
            Hauptprotokoll_anzeigen("Import-KGV", Protokoll, ex.Message, AgentenSpeakIcons.Information)
            Fehler.Anzeige("ERROR", "Import_KGVDataTable", ex, ex.Message, True, True, False)
        End Try
        ' Runs on every path, including after an exception, so the import window and list are
        ' always closed out with the current result and count.
        ImportEnde(LStr_Anbieter, LBoo_EinlesenKorrekt, Protokoll, LInt_ImportFenster, LDat_letztes_ImportDatum, LvGitter_ImportListe, LDou_Anzahl_Import_Gesamt, LDou_Anzahl_Import, LSQLServer)
    End Sub
    Public Function Import_Kurs(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal typ As KURSTYP, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LT_MaxMin_Werte As TYPE_AKTIEN_MAXMIN, ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Create_Kurs As Boolean = False
        Dim LBoo_Update_Kurs As Boolean = False
        Dim LBoo_Import_value As Boolean = False
        Dim LBoo_Import_Erfolgskennung As Boolean
        'Ablauf: da in der kurs-Struktur alle Daten enthalten sind, wird geprüft, ob es für diesen Tag schon einen Kurs gibt -> AktienKurs ist integriert im AktienName:
        '- gibt es einen Kurs -> Update
        '- gibt es keinen Kurs -> create
        If LBoo_Kurse_ueberschreiben = False Then
            LBoo_Create_Kurs = False
            LBoo_Update_Kurs = True
        Else
            Dim LKurs As New FIMANAktienKurs
            LBoo_Import_Erfolgskennung = LKurs.ReadAktienfirmaIsinWknKuerzel(kurs.AKTIENFIRMA, kurs.NR_Aktien, kurs.ISIN, kurs.WKN, kurs.TICKER, LSQLServer, AktienName.SPLITTINGFAKTOR, AktienName.AKTIENART, FIMANMandant.GMandant)
            If LBoo_Import_Erfolgskennung Then
                LBoo_Create_Kurs = True
                LBoo_Update_Kurs = False
            Else
                LBoo_Create_Kurs = False
                LBoo_Update_Kurs = True
            End If
        End If
        Dim LDat_Jetzt As DateTime = Now
        Try
            'Update
            If LBoo_Create_Kurs Then
                ' A stock number of 0 means the price has no stock record, so nothing is written
                ' to master data.
                If kurs.NR_Aktien <> 0 Then
                    Try
                        ' Only prices dated within 365 days of now may raise the high; e.g. MAX52
                        ' 100 and close 105 gives MAX52 105. The stored date is the price date.
                        If LT_MaxMin_Werte.MAX52_Wert < kurs.KursClose And kurs.KursDatum > LDat_Jetzt.AddDays(-365) Then
                            LT_MaxMin_Werte.MAX52_Wert = kurs.KursClose
                            LT_MaxMin_Werte.MAX52_Datum = kurs.KursDatum.ToOADate
                        End If
                        If LT_MaxMin_Werte.MIN52_Wert > kurs.KursClose And kurs.KursDatum > LDat_Jetzt.AddDays(-365) Then
                            LT_MaxMin_Werte.MIN52_Wert = kurs.KursClose
                            LT_MaxMin_Werte.MIN52_Datum = kurs.KursDatum.ToOADate
                        End If
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Import_Kurs3", ex, ex.Message, True, True, False)
                    End Try
                    ' Master data is only touched for a price newer than the stock's last price
                    ' date, so importing older history never moves the daily values back.
                    If AktienName.KURSDATUM < kurs.DATUM Then
                        Import_Stammdaten_Tageswerte(AktienName, kurs.KursClose, kurs.DATUM, Protokoll)
                        'hoch und Tiefstände nachpflegen
                        Try
                            AktienName.DATUM_MAX = LT_MaxMin_Werte.MAX52_Datum
                            AktienName.MAX52 = LT_MaxMin_Werte.MAX52_Wert
                            AktienName.DATUM_MIN = LT_MaxMin_Werte.MIN52_Datum
                            AktienName.MIN52 = LT_MaxMin_Werte.MIN52_Wert
                            AktienName.KURSPFLEGEDATUM = Now.ToOADate 'immer auch in AktienStamm KURSPFLEGEDATUM aktuell halten
                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Import_Kurs4", ex, ex.Message, True, True, False)
                        End Try
                        ' The master record is only saved when the stock has a name.
                        If AktienName.AKTIE <> "" Then
                            If AktienStamm_aendern(AktienName, LSQLServer) = False Then Hauptprotokoll_anzeigen("Import-Kurs", Protokoll, Format(kurs.KursDatum, "dd.MM.yyyy") & " " & kurs.AKTIENFIRMA & " Fehler: Stammdaten konnten nicht geplegt werden.", AgentenSpeakIcons.Achtung)
                        End If
                    End If
                End If
            End If
            'Create
            If LBoo_Update_Kurs Then
                LBoo_Import_value = kurs.Add(LSQLServer, FIMANMandant.GMandant)
                Try
                    If LT_MaxMin_Werte.MAX52_Wert < kurs.KursClose And kurs.KursDatum > LDat_Jetzt.AddDays(-365) Then
                        LT_MaxMin_Werte.MAX52_Wert = kurs.KursClose
                        LT_MaxMin_Werte.MAX52_Datum = kurs.KursDatum.ToOADate
                    End If
                    If LT_MaxMin_Werte.MIN52_Wert > kurs.KursClose And kurs.KursDatum > LDat_Jetzt.AddDays(-365) Then
                        LT_MaxMin_Werte.MIN52_Wert = kurs.KursClose
                        LT_MaxMin_Werte.MIN52_Datum = kurs.KursDatum.ToOADate
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Import_Kurs6", ex, ex.Message, True, True, False)
                End Try
                If AktienName.KURSDATUM < kurs.DATUM Then
                    Import_Stammdaten_Tageswerte(AktienName, kurs.KursClose, kurs.DATUM, Protokoll)
                    'hoch und Tiefstände nachpflegen
                    Try
                        AktienName.DATUM_MAX = LT_MaxMin_Werte.MAX52_Datum
                        AktienName.MAX52 = LT_MaxMin_Werte.MAX52_Wert
                        AktienName.DATUM_MIN = LT_MaxMin_Werte.MIN52_Datum
                        AktienName.MIN52 = LT_MaxMin_Werte.MIN52_Wert
                        AktienName.KURSPFLEGEDATUM = Now.ToOADate 'immer auch in AktienStamm KURSPFLEGEDATUM aktuell halten
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Import_Kurs7", ex, ex.Message, True, True, False)
                    End Try
                    If AktienName.AKTIE <> "" Then
                        If AktienStamm_aendern(AktienName, LSQLServer) = False Then Hauptprotokoll_anzeigen("Import-Kurs", Protokoll, Format(kurs.KursDatum, "dd.MM.yyyy") & " " & kurs.AKTIENFIRMA & " Fehler: Stammdaten konnten nicht geplegt werden.", AgentenSpeakIcons.Achtung)
                    End If
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Kurs1", ex, ex.Message, True, True, False)
        End Try
        ' True only when kurs.Add ran and succeeded, so the caller's count of recognised lines
        ' counts added prices only.
        Return LBoo_Import_value
    End Function
    Public Function Import_KurseDataTable_allgemein(ByVal LStrSQL As String, ByVal LBoo_EinlesenKorrekt As Boolean, ByVal LInt_ImportFenster As ImportFenster, ByVal Protokoll As FIMANProtokoll,
                                     ByVal DTImport As DataTable, ByVal LDou_Anzahl_Import_Gesamt As Double, ByVal LStr_File_Name As String,
                                     ByVal LStr_Anbieter As String, ByVal LSQLServer As SQLDatenbank) As Double    'Logik DataImport Kurse nach DataTable
        Dim LDou_Anzahl_Import As Double = 0

        Try
            If LBoo_EinlesenKorrekt = True Then
                Prozent_Anzeige(LInt_ImportFenster, "Import-Beginn", 30, Protokoll)
                Hauptprotokoll_anzeigen("Import-Kursdatatable", Protokoll, "Kurse importieren:" & LStr_Anbieter, AgentenSpeakIcons.Information)

                Dim LDTS_Gesamt As New DataSet
                LDTS_Gesamt.Tables.Add(DTImport)

                Wait(1)

                ' A negative count signals failure; 0 rows still counts as success and is returned
                ' as is.
                LDou_Anzahl_Import = FIMANAktienKurs.SaveDataTable(DTImport, LStrSQL, LSQLServer, FIMANMandant.GMandant)
                If LDou_Anzahl_Import >= 0 Then
                    LBoo_EinlesenKorrekt = True
                Else
                    LBoo_EinlesenKorrekt = False
                    Hauptprotokoll_anzeigen("Import-Kursdatatable", Protokoll, "Die Datei " & LStr_File_Name & " wurde zwar erkannt, aber beim Import konnten die Werte nicht übernommen werden.", AgentenSpeakIcons.Achtung)
                End If
                Prozent_Anzeige(LInt_ImportFenster, "Import-Ende", 100, Protokoll)

            Else
                LBoo_EinlesenKorrekt = False
                Hauptprotokoll_anzeigen("Import-Kursdatatable", Protokoll, "Die Datei " & LStr_File_Name & " konnte nicht eingelesen werden.", AgentenSpeakIcons.Achtung)
            End If
        Catch ex As Exception
            LBoo_EinlesenKorrekt = False
            Hauptprotokoll_anzeigen("Import-Kursdatatable", Protokoll, ex.Message, AgentenSpeakIcons.Achtung)
            Fehler.Anzeige("ERROR", "Import_KurseDataTable", ex, ex.Message, True, True, False)
        End Try
        ' Returns 0 when reading failed or an exception occurred, and a negative value when saving
        ' failed.
        Return LDou_Anzahl_Import
    End Function

#End Region

#Region "Import METASTOCK"
    Public Sub Import_Methode_Metastock(ByVal LStr_File_Name As String, ByVal LStr_Kennung As String, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster,
                                        ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        GBoo_Berechnung_läuft = True
        Dim Dir_Laenge_File As Long                                                         'Variablen für die Festellung der Gesamt-Länge und der aktuell eingelesenen Länge
        Dim Dir_old_File As Long
        Dim Dir_File As Long
        Dim Dir_File_Prozent As Integer
        Dim LBoo_Create_Kurs As Boolean
        Dim LBoo_Update_Kurs As Boolean
        Dim LStr_Import_Tag As String
        Dim Input_Text_M2TZ As String
        Dim LIntMerkmalBoerse As Integer
        Dim LBoo_Import_Erfolgskennung As Boolean
        Dim LStrMerkmalBoerse As String
        Dim LInt_Zeilen_Gesamt_Einlesen As Double
        Dim LInt_Zeilen_Korrekt_Erkannt_Einlesen As Double
        Dim LDou_Dauer_Zeit As Double
        Dim LDou_Ende_Zeit As Double
        Dim LStrMerkmalSplittingfaktor As String
        Dim LStr_Kurse_Zeit As String = ""
        Dim LStr_Übernahme_In_Stammdaten As String
        Dim LStrMerkmalDatum As String
        Dim LDat_Letztes_Datum As DateTime
        Dim file_number As Integer
        Dim LBoo_Datei_gesperrt As Boolean = False
        Dim LeseKursTyp As KURSTYP
        Dim input_line As String = String.Empty
        Dim LIntMerkmalDatasource As Integer = 0
        OKON()
        Try
            LStr_Import_Tag = ""
            LStrMerkmalDatum = ""
            LStr_Übernahme_In_Stammdaten = ""
            Dim LStr_Quelle As String = "Metastock"
            MDou_Beginn_Zeit = Now.ToOADate

            If Protokoll.Protokoll_Art = FIMANProtokoll.Art.ImportKurse Then
                ' New master records are only created for a price import; any other protocol type
                ' always disables them.
                GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
                ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
            Else
                GBoo_Import_NeuAnlage = False
            End If

            ' All file access below goes through this VB file number; it is unlocked and closed in
            ' the Finally block.
            file_number = FreeFile()

            Try
                FileClose(file_number)
                FileOpen(file_number, LStr_File_Name, OpenMode.Input, OpenAccess.Read)
                ' The whole file stays locked while it is read; if opening fails, LOF below throws
                ' and the outer Catch ends the import.
                Lock(file_number)
                LBoo_Datei_gesperrt = True
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Methode_Metastock", ex, ex.Message, True, True, False)
            End Try

            ' The separator from MStr_M2TZ is replaced by a comma for MetaStock CSV lines.
            Input_Text_M2TZ = MStr_M2TZ

            Dir_Laenge_File = LOF(file_number)
            Dir_File = 0
            LInt_Zeilen_Gesamt_Einlesen = 0
            LInt_Zeilen_Korrekt_Erkannt_Einlesen = 0

            Do While EOF(file_number) = False
                ' On cancel the Finally block still unlocks and closes the file, but the summary,
                ' the reset of GBoo_Berechnung_läuft and hiding the progress bar are skipped.
                If GBoo_Berechnungs_Abbruch Then
                    Exit Sub
                End If
                input_line = LineInput(file_number)
                LInt_Zeilen_Gesamt_Einlesen = LInt_Zeilen_Gesamt_Einlesen + 1
                ' Len excludes the line break, so the percentage stays below 100; e.g. 50 lines of
                ' 18 characters plus CRLF in a 1000-byte file reach 900 of 1000, showing 90 at the
                ' end.
                Dir_old_File = Len(input_line)
                Dir_File = Dir_File + Dir_old_File

                ' An empty file has length 0, which would divide by zero here.
                If Dir_Laenge_File <> 0 Then
                    Dir_File_Prozent = CInt(Dir_File / Dir_Laenge_File * 100)
                End If

                ' Pads short lines with spaces and cuts everything past 200 characters; e.g. a
                ' 250-character line loses its last 50. The padding ends up in the last field,
                ' which Val tolerates.
                input_line = Left(input_line & Space(200), 200)
                ' Apostrophes are stripped so field values cannot break quoted SQL text further
                ' on.
                input_line = input_line.Replace("'", "")

                Dim LKurs As New FIMANAktienKurs
                LKurs.WKN = ""
                LKurs.DATUM = Now.ToOADate
                LKurs.KursDatum = Now
                LKurs.AKTIENFIRMA = ""
                LKurs.KursOpen = 0
                LKurs.KursHigh = 0
                LKurs.KursLow = 0
                LKurs.KursClose = 0
                LKurs.Umsatz = 0
                LKurs.SPLITTINGFAKTOR = 1
                LStrMerkmalBoerse = ""
                LIntMerkmalBoerse = 0
                LKurs.TICKER = ""
                LKurs.ISIN = ""
                Wait(1)

                If Helper.Trim(input_line) <> "" Then
                    ' A non-blank line starts with splitting factor 0; it becomes the stock's
                    ' factor later, and 0 there is turned into 1.
                    LKurs.SPLITTINGFAKTOR = 0

                    If MInt_Format = 1011 Then                             'Metastock-CSV

                        Input_Text_M2TZ = ","

                        ' A line without a comma, or any format other than 1011, leaves KursClose
                        ' at 0, so the line is counted as read but skipped below.
                        If InStr(1, input_line, Input_Text_M2TZ) > 0 Then
                            Dim TempArray() As String = input_line.Split(Char.Parse(Input_Text_M2TZ))
                            LKurs.WKN = TempArray(0)
                            LeseKursTyp = KURSTYP.Tageskurs
                            ' The date is read as yyyyMMdd (<DTYYYYMMDD>); the header line's gives
                            ' today, and its close of 0 skips it below. A line with fewer than seven
                            ' comma fields throws here outside any inner Try, so the outer Catch ends
                            ' the whole import and the summary lines after the loop are skipped.
                            LKurs.KursDatum = Helper.DatumsPruefung(1, TempArray(1))
                            LKurs.DATUM = LKurs.KursDatum.ToOADate

                            LStrMerkmalSplittingfaktor = TempArray(2)
                            LKurs.AKTIENFIRMA = ""
                            LKurs.KursOpen = Val(Zahl_Wandel(TempArray(3)))
                            LKurs.KursHigh = Val(Zahl_Wandel(TempArray(4)))
                            LKurs.KursLow = Val(Zahl_Wandel(TempArray(5)))
                            LKurs.KursClose = Val(Zahl_Wandel(TempArray(6)))
                            LIntMerkmalDatasource = 1
                            LKurs.Umsatz = 0
                            LIntMerkmalBoerse = 0
                            LKurs.PROVIDER = "MetaStock-CSV"
                            LStr_Quelle = LKurs.PROVIDER
                            LStrMerkmalBoerse = "geregelter Markt"
                        End If
                    End If

                    ' Shows the line's date and WKN with the progress percentage even for lines
                    ' that are skipped later.
                    Prozent_Anzeige(LInt_ImportFenster, Format(LKurs.KursDatum, "dd.MM.yyyy") & " " & LKurs.WKN & " " & LKurs.AKTIENFIRMA, Dir_File_Prozent, Protokoll)
                    If LKurs.KursClose <> 0 Then
                        ' The date parsed from field 1 is kept; DatumsPruefung only replaces it
                        ' when a time string is present.
                        If LStr_Kurse_Zeit <> "" Then LKurs.KursDatum = Helper.DatumsPruefung(LIntMerkmalDatasource, LStr_Kurse_Zeit)                  'Kurs Datum / Zeit Prüfung
                        LKurs.DATUM = LKurs.KursDatum.ToOADate
                        ' Keeps the newest price date seen; its dd.MM.yyyy text is what gets
                        ' recorded as the last import day.
                        If LKurs.KursDatum > LDat_Letztes_Datum Then
                            LDat_Letztes_Datum = LKurs.KursDatum
                            LStr_Import_Tag = Format(LDat_Letztes_Datum, "dd.MM.yyyy")
                        End If

                        Dim AktienName As New FIMANAktienName
                        If LKurs.DATUM <> 0 Then
                            Try
                                ' For format 1011 the ">= 11" test always matches, so the stock is
                                ' looked up with the WKN as search text; format
                                ' 10 matches neither branch and keeps the new empty AktienName.
                                If MInt_Format < 3 Or MInt_Format = 4 Or MInt_Format = 5 Or MInt_Format = 6 Or MInt_Format = 7 Or MInt_Format = 8 Or MInt_Format = 9 Or MInt_Format >= 11 Then
                                    AktienName = Aktienname_readSuchtext(LKurs.WKN, LSQLServer)
                                ElseIf MInt_Format = 3 Then
                                    AktienName = Aktienname_readAktie(LKurs.AKTIENFIRMA, LKurs.WKN, LKurs.ISIN, LSQLServer)
                                End If
                            Catch ex As Exception
                                Fehler.Anzeige("ERROR", "Import_Methode_Metastock.3", ex, ex.Message, True, True, False)
                            End Try
                            If AktienName IsNot Nothing Then

                                If LKurs.KursClose > 0 Then
                                    LKurs.SPLITTINGFAKTOR = AktienName.SPLITTINGFAKTOR
                                    If LKurs.SPLITTINGFAKTOR = 0 Then LKurs.SPLITTINGFAKTOR = 1
                                    LKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                                    ' The known 52-week high and low are seeded from the stock so
                                    ' Import_Kurs only replaces them with a newer extreme.
                                    Dim Stammdaten As TYPE_AKTIEN_MAXMIN
                                    Stammdaten.MAX52_Wert = AktienName.MAX52
                                    Stammdaten.MAX52_Datum = AktienName.DATUM_MAX
                                    Stammdaten.MIN52_Wert = AktienName.MIN52
                                    Stammdaten.MIN52_Datum = AktienName.DATUM_MIN
                                    LKurs.AKTIENFIRMA = AktienName.AKTIE
                                    LKurs.NR_Aktien = AktienName.NR
                                    Try
                                        If Import_Kurs(AktienName, LKurs, LeseKursTyp, LBoo_Kurse_ueberschreiben, Protokoll, Stammdaten, LSQLServer) Then
                                            LInt_Zeilen_Korrekt_Erkannt_Einlesen = LInt_Zeilen_Korrekt_Erkannt_Einlesen + 1
                                        End If
                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode_Metastock.4", ex, ex.Message, True, True, False)
                                    End Try

                                End If

                            Else
                                If GBoo_Import_NeuAnlage = True Then
                                    ' The new master record takes the symbol the lookup was made
                                    ' with; a MetaStock line names no company, so it is the name too.
                                    AktienName = New FIMANAktienName With {.AKTIE = LKurs.WKN, .WKN = LKurs.WKN, .ISIN = LKurs.ISIN, .TICKER = LKurs.TICKER}
                                    Try
                                        Dim LKursneu As New FIMANAktienKurs
                                        LBoo_Import_Erfolgskennung = LKursneu.ReadAktienfirmaIsinWknKuerzel(LKurs.AKTIENFIRMA, LKurs.NR_Aktien, LKurs.ISIN, LKurs.WKN, LKurs.TICKER, LSQLServer, AktienName.SPLITTINGFAKTOR, AktienName.AKTIENART, FIMANMandant.GMandant)

                                        If LBoo_Import_Erfolgskennung = False Then
                                            LBoo_Create_Kurs = True
                                            LBoo_Update_Kurs = True

                                        Else
                                            If LBoo_Kurse_ueberschreiben = True Then
                                                LBoo_Create_Kurs = True
                                                LBoo_Update_Kurs = False
                                            Else
                                                LBoo_Create_Kurs = False
                                                LBoo_Update_Kurs = False
                                            End If

                                        End If

                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode_Metastock.5", ex, ex.Message, True, True, False)
                                    End Try

                                    If GBoo_Import_NeuAnlage = True Then
                                        Try
                                            AktienStamm_NeuAnlage(AktienName, LKurs, LStrMerkmalBoerse, LIntMerkmalBoerse, Protokoll, LSQLServer)
                                        Catch ex As Exception
                                            Fehler.Anzeige("ERROR", "Import_Methode_Metastock.6", ex, ex.Message, True, True, False)
                                        End Try
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            Loop

            Hauptprotokoll_anzeigen("Import-Metastock", Protokoll, "Von " & LInt_Zeilen_Gesamt_Einlesen.ToString & " Datensätzen, wurden " & LInt_Zeilen_Korrekt_Erkannt_Einlesen.ToString & " eingelesen", AgentenSpeakIcons.Information)
            LDou_Ende_Zeit = Now.ToOADate
            LDou_Dauer_Zeit = LDou_Ende_Zeit - MDou_Beginn_Zeit
            ' The OADate difference is in days; e.g. 0.0625 shows as 1:30:00. H only runs up to
            ' 23, so a run of 24 hours or more wraps around.
            Hauptprotokoll_anzeigen("Import-Metastock", Protokoll, "Importdauer: " & Format(DateTime.FromOADate(LDou_Dauer_Zeit), "H:mm:ss"), AgentenSpeakIcons.Information)
            Hauptprotokoll_anzeigen("Import-Metastock", Protokoll, "Datenimport METHODE-Metastock ist beendet ...", AgentenSpeakIcons.Information)
            ' Val reads the leading day digits of the dd.MM.yyyy text, so this is positive once
            ' any line set the import day, and 0 for the empty string.
            If Val(LStr_Import_Tag) > 0 Then
                Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Quelle, LStr_Import_Tag, True, LSQLServer, 2)
            End If
            GBoo_Berechnung_läuft = False

            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Methode_Metastock.1", ex, ex.Message, True, True, False)
        Finally
            If LBoo_Datei_gesperrt Then Unlock(file_number)
            FileClose(file_number)
        End Try
    End Sub
#End Region

End Module
