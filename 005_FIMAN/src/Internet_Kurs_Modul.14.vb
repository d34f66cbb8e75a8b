Imports System.IO
Imports System.Text
Imports FIMAN.Aktien_BoerseHeute_Modul
Imports FIMAN.Aktien_Modul
Imports FIMANFassade
Imports FIMANFassade.FIMANClass
Imports FIMANKonstante
Imports ImportAnzeige_Einstellungen
Imports UserControls

Partial Module Internet_Kurs_Modul

    Public Sub Import_DIT(ByVal LStr_File_Name As String, ByVal LDat_Datum As Date,
                          ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster,
                          ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView,
                          ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim LInt_Anzahl_Nr As Integer
        Dim LInt_ProzentImport As Integer
        Dim LStr_Trennzeichen As String
        Dim LStr_Suchtext As String
        Dim LStr_Boerse As String = "DIT"
        Dim LDat_letztes_ImportDatum As Date
        Dim LDou_Zwischensumme_Lesezeichen As Long
        Dim gesamtdateigröße As Long
        Dim LIT_GefAnzahl_Datum As Integer
        Dim LIT_GefAnzahl_Nr As Integer
        Dim LIT_BuchKursAnzahl As Integer
        Dim LInt_FileHandle As Integer
        Dim LBoo_Import_Eintrag As Boolean
        Dim LDou_EndeZeit As Double
        Dim LDou_Dauer As Double
        Dim LInt_Art_Kurs As KURSTYP
        Dim LStr_AktienName As String = ""

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Finanzierungsplanung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        LStr_Trennzeichen = ","

        Try
            LInt_FileHandle = FreeFile()
            FileClose(LInt_FileHandle)
            FileOpen(LInt_FileHandle, LStr_File_Name, OpenMode.Input, OpenAccess.Read)
            ' Lock without a record range locks the whole file while it is read. It is released by
            ' Unlock before the file is closed after the loop or after a cancelled date prompt.
            Lock(LInt_FileHandle)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_DIT", ex, ex.Message, True, True, False)
            FileClose(LInt_FileHandle)
            Exit Sub
        End Try
        ' An unset Date equals Nothing, so the user is asked for one. Cancelling closes the file
        ' and returns without logging anything.
        If LDat_Datum = Nothing Then
            DatumsAbfrage.ShowDialog()
            If DatumsAbfrage.AbfrageOk = True Then
                LDat_Datum = DatumsAbfrage.Datum
            Else
                Unlock(LInt_FileHandle)
                FileClose(LInt_FileHandle)
                Exit Sub
            End If
        End If
        ' The requested date is kept here before Datum_Check may change LDat_Datum. This unchanged
        ' value is what gets recorded as the last import.
        LDat_letztes_ImportDatum = LDat_Datum
        LDat_Datum = Datum_Check(LDat_Datum, 2, True)

        OKON()
        gesamtdateigröße = LOF(LInt_FileHandle)
        LDou_Zwischensumme_Lesezeichen = 0
        ' A future date or an empty date skips reading altogether. The summary is still logged,
        ' with zero records.
        If LDat_Datum > Now Then
        ElseIf LDat_Datum = Nothing Then
        Else
            LStr_Trennzeichen = ","

            Try
            Do While Not EOF(LInt_FileHandle)
                ' Cancelling exits straight away, without the summary log or the last-import
                ' record.
                If GBoo_Berechnungs_Abbruch = True Then
                    FileClose(LInt_FileHandle)
                    Exit Sub
                End If

                Dim LDat_Import As New FIMANAktienKurs
                LDat_Import.KursDatum = LDat_Datum
                LDat_Import.DATUM = LDat_Import.KursDatum.ToOADate
                Dim LStr_Text As String = LineInput(LInt_FileHandle)
                LIT_GefAnzahl_Nr += 1
                ' Progress compares characters read with the file size in bytes. Line breaks
                ' aren't counted, so the value ends a little under 100: 950 characters of a
                ' 1,000-byte file show 95 %. The size check below prevents dividing by zero on an
                ' empty file.
                Dim LIT_Lesezeichen As Long = Len(LStr_Text)
                LDou_Zwischensumme_Lesezeichen += LIT_Lesezeichen
                If gesamtdateigröße <> 0 Then
                    LInt_ProzentImport = CInt(LDou_Zwischensumme_Lesezeichen / gesamtdateigröße * 100)
                End If

                ' Short lines are padded with spaces and long ones cut to 200 characters. Anything
                ' past column 200 is lost, and the last field may carry trailing spaces.
                LStr_Text = Left(LStr_Text + Space(200), 200)
                ' Apostrophes are removed from the whole line, names included.
                LStr_Text = LStr_Text.Replace("'", "")
                Wait(1)

                LDat_Import.WKN = ""
                LDat_Import.AKTIENFIRMA = ""
                LDat_Import.KursOpen = 0
                LDat_Import.KursHigh = 0
                LDat_Import.KursLow = 0
                LDat_Import.Umsatz = 0
                LDat_Import.KursClose = 0
                ' A split factor of 1 is the neutral default. It is replaced from the stored
                ' security when one is found.
                LDat_Import.SPLITTINGFAKTOR = 1
                LStr_AktienName = ""
                LDat_Import.TICKER = ""
                LDat_Import.ISIN = ""

                ' Blank lines are still counted as found records but are never booked.
                If Helper.Trim(LStr_Text) = "" Then
                Else
                    If MInt_Art_DIT = 0 Then
                        ' This layout needs at least ten comma-separated fields. A shorter line
                        ' throws out of this method after the file is released. Field 4 holds
                        ' the close.
                        If InStr(1, LStr_Text, LStr_Trennzeichen) > 0 Then
                            Dim INT_Pos As String
                            Dim teilStr() As String = LStr_Text.Split(Char.Parse(LStr_Trennzeichen))
                            LDat_Import.AKTIENFIRMA = teilStr(0)
                            LDat_Import.WKN = teilStr(1)
                            ' This is the price type passed to Import_Kurs: 1 for the DIT layout,
                            ' 0 for the Allianz layouts.
                            LInt_Art_Kurs = 1
                            INT_Pos = teilStr(2)
                            INT_Pos = teilStr(3)
                            ' Val reads up to the first character it cannot interpret. Text with
                            ' no leading number yields 0, and the line is then skipped below.
                            LDat_Import.KursClose = Val(Zahl_Wandel(teilStr(4)))
                            INT_Pos = teilStr(5)
                            INT_Pos = teilStr(6)
                            INT_Pos = teilStr(7)
                            INT_Pos = teilStr(8)
                            INT_Pos = teilStr(9)

                            LDat_Import.PROVIDER = "DIT"
                            LStr_Boerse = LDat_Import.PROVIDER
                        End If
                    ElseIf MInt_Art_DIT = 1 Or MInt_Art_DIT = 2 Then
                        ' Layout 1 uses commas and layout 2 semicolons. Both carry the ISIN in
                        ' field 2, which moves the close to field 5 and requires at least eleven
                        ' fields.
                        Select Case MInt_Art_DIT
                            Case 1
                                LStr_Trennzeichen = ","
                            Case 2
                                LStr_Trennzeichen = ";"
                        End Select
                        If InStr(1, LStr_Text, LStr_Trennzeichen) > 0 Then
                            Dim INT_Pos As String
                            Dim teilStr() As String = LStr_Text.Split(Char.Parse(LStr_Trennzeichen))
                            LDat_Import.AKTIENFIRMA = teilStr(0)
                            LDat_Import.WKN = teilStr(1)
                            LDat_Import.ISIN = teilStr(2)
                            LInt_Art_Kurs = 0
                            INT_Pos = teilStr(3)
                            INT_Pos = teilStr(4)
                            LDat_Import.KursClose = Val(Zahl_Wandel(teilStr(5)))
                            INT_Pos = teilStr(6)
                            INT_Pos = teilStr(7)
                            INT_Pos = teilStr(8)
                            INT_Pos = teilStr(9)
                            INT_Pos = teilStr(10)

                            LDat_Import.PROVIDER = "Allianz"
                            LStr_Boerse = LDat_Import.PROVIDER
                        End If
                    End If

                    ' This name is used for every new security created here, regardless of layout.
                    LStr_AktienName = "Allianz-Fonds"
                    Prozent_Anzeige(LInt_ImportFenster, Format(LDat_Import.KursDatum, "dd.MM.yyyy") & " " & LDat_Import.AKTIENFIRMA, LInt_ProzentImport, Protokoll)
                    ' A close of 0 means the line had no separator, no parsable price or a blank
                    ' price field. Such lines are not booked.
                    If LDat_Import.KursClose = 0 Then
                        GoTo Weiter
                    Else
                        LDat_Import.KursDatum = LDat_Datum
                        LDat_Import.DATUM = LDat_Import.KursDatum.ToOADate

                        Dim LRec_Aktienname = New FIMANAktienName

                        LRec_Aktienname = Aktienname_readSuchtext(LDat_Import.WKN, LSQLServer)
                        If LRec_Aktienname IsNot Nothing Then
                            LDat_Import.SPLITTINGFAKTOR = LRec_Aktienname.SPLITTINGFAKTOR
                            ' A stored split factor of 0 is treated as 1, the neutral factor.
                            If LDat_Import.SPLITTINGFAKTOR = 0 Then
                                LDat_Import.SPLITTINGFAKTOR = 1
                            End If
                            Dim LAkt_MaxMin As TYPE_AKTIEN_MAXMIN

                            ' The stored 52-week high and low, with their dates, are handed to
                            ' Import_Kurs along with the new price.
                            LAkt_MaxMin.MAX52_Wert = LRec_Aktienname.MAX52
                            LAkt_MaxMin.MAX52_Datum = LRec_Aktienname.DATUM_MAX
                            LAkt_MaxMin.MIN52_Wert = LRec_Aktienname.MIN52
                            LAkt_MaxMin.MIN52_Datum = LRec_Aktienname.DATUM_MIN
                            LDat_Import.AKTIENFIRMA = LRec_Aktienname.AKTIE
                            LDat_Import.NR_Aktien = LRec_Aktienname.NR
                            LDat_Import.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                            If Import_Kurs(LRec_Aktienname, LDat_Import, LInt_Art_Kurs, LBoo_Kurse_ueberschreiben, Protokoll, LAkt_MaxMin, LSQLServer) = True Then
                                LIT_BuchKursAnzahl += 1
                            End If
                        Else
                            ' New securities are only created during a Finanzierungsplanung import
                            ' with takeover into master data enabled. Otherwise, unmatched lines
                            ' are dropped without a log entry.
                            If GBoo_Import_NeuAnlage = True Then
                                LRec_Aktienname = New FIMANAktienName
                                Dim LRec_Fonds = New FIMANAktienKurs
                                LBoo_Import_Eintrag = LRec_Fonds.ReadAktienfirmaIsinWknKuerzel(LDat_Import.AKTIENFIRMA, LDat_Import.NR_Aktien, LDat_Import.ISIN, LDat_Import.WKN,
    LDat_Import.TICKER, LSQLServer, LRec_Aktienname.SPLITTINGFAKTOR, LRec_Aktienname.AKTIENART, FIMANMandant.GMandant)
                                ' A line with no existing match is always created. An existing
                                ' match is only written again when overwriting prices is enabled.
                                If LBoo_Import_Eintrag = False Then
                                    ' Neueinträge werden immer angelegt...
                                    LBoo_Import_Eintrag = True
                                Else
                                    If LBoo_Kurse_ueberschreiben = False Then
                                        LBoo_Import_Eintrag = False
                                    Else
                                        LBoo_Import_Eintrag = True
                                    End If
                                End If
                                If LBoo_Import_Eintrag = True Then
                                    AktienStamm_NeuAnlage(LRec_Aktienname, LDat_Import, LStr_AktienName, 1, Protokoll, LSQLServer)
                                End If
                            End If
                        End If
                    End If
Weiter:
                End If
            Loop
            Catch
                Unlock(LInt_FileHandle)
                FileClose(LInt_FileHandle)
                Throw
            End Try
            Unlock(LInt_FileHandle)
            FileClose(LInt_FileHandle)
        End If
        LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

        Hauptprotokoll_anzeigen("Import-DIT", Protokoll, "Von " & LIT_GefAnzahl_Nr.ToString & " Datensätzen, wurden " & LIT_BuchKursAnzahl.ToString & " eingelesen", AgentenSpeakIcons.Information)
        LDou_EndeZeit = Now.ToOADate()
        ' OADate values are days, so the difference is a fraction of a day: 0.0125 days formats as
        ' 0:18:00. Durations of 24 hours or more wrap around.
        LDou_Dauer = LDou_EndeZeit - MDou_Beginn_Zeit

        Hauptprotokoll_anzeigen("Import-DIT", Protokoll, "Importdauer: " & Format(Date.FromOADate(LDou_Dauer), "H:mm:ss"), AgentenSpeakIcons.Information)
        Hauptprotokoll_anzeigen("Import-DIT", Protokoll, "Datenimport Allianz/DIT ist beendet ...", AgentenSpeakIcons.Information)
        ' A Date left at Nothing converts to OADate 0, so the last import is only recorded when a
        ' real date is present.
        If LDat_letztes_ImportDatum.ToOADate > 0 Then Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Boerse, LDat_letztes_ImportDatum.ToShortDateString, True, LSQLServer, 2)
        GBoo_Berechnung_läuft = False
    End Sub

    Public Sub Import_Aktien_BoerseDe(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                                      ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView,
                                      ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        Dim LInt_Anzahl_Nr As Integer
        Dim LStr_Suchtext As String
        Dim LStr_Trennzeichen As String
        Dim LStr_Quellverzeichnis As String
        Dim LBoo_ImportOK As Boolean = False
        Dim LStr_AktienName As String = ""

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Finanzierungsplanung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim LStr_Boerse As String = "Boerse.de"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"

        Dim LInt_Anzahl As Integer = 0
        Dim LBoo_Import_Eintrag As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            ' All records are first collected in this DataTable. Import_KurseDataTable then writes
            ' them to the database in one step.
            Dim LDT_Kurse_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Boerse)
            Dim LListAktienKurs As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LBoo_ImportOrdner As Boolean = True

            LListAktienKurs = Import_Aktien_BoerseDe_Liste(LStr_File_Name, LStr_Boerse, LDat_letztes_ImportDatum, LBoo_ImportOrdner, Protokoll)
            For Each AktienKurs As FIMANAktienKurs In LListAktienKurs
                ' Every record's date passes through ImportDatum_checken, which decides the
                ' last-import date carried forward.
                LDat_letztes_ImportDatum = ImportDatum_checken(AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                LDT_Kurse_Import = AktienKurs.UebernahmeKurs(LDT_Kurse_Import)
            Next

            Wait(1)
            LBoo_ImportOK = True

            ' The count reported is the number of records read from the file, not the number
            ' written.
            LInt_Anzahl = LListAktienKurs.Count
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Dim LStr_DBCommand As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_DBCommand, LBoo_ImportOK, LInt_ImportFenster, Protokoll, LDT_Kurse_Import,
                                  LvGitter_ImportListe, LInt_Anzahl, LStr_File_Name, LStr_Boerse,
                                   LDat_letztes_ImportDatum, LSQLServer)

        Catch ex As Exception
            LBoo_ImportOK = False
            Fehler.Anzeige("ERROR", "Import_Aktien_Boerse.de_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Function Import_Aktien_BoerseDe2(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                                            ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView,
                                            ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LInt_Anzahl_Nr As Integer
        Dim LStr_Suchtext As String
        Dim LStr_Trennzeichen As String
        Dim LStr_Quellverzeichnis As String
        Dim LBoo_ImportOK As Boolean = False
        Dim LStr_AktienName As String = ""
        Dim LSng_BoersenFaktor As Single
        Import_Aktien_BoerseDe2 = False
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Finanzierungsplanung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim LStr_Boerse As String = "Boerse.de"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"

        Dim LInt_Anzahl As Integer = 0
        Dim LBoo_Import_Eintrag As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDT_Kurse_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Boerse)
            Dim LListAktienKurs As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LBoo_ImportOrdner As Boolean = True

            LListAktienKurs = Import_Aktien_BoerseDe_Liste2(LStr_File_Name, LStr_Boerse, LDat_letztes_ImportDatum, LBoo_ImportOrdner, Protokoll)
            For Each AktienKurs As FIMANAktienKurs In LListAktienKurs
                ' Unlike Import_Aktien_BoerseDe, the last-import date is simply the date of the
                ' last record in the list and is not passed through DatumsPruefung. An empty list
                ' leaves the passed date unchanged.
                LDat_letztes_ImportDatum = AktienKurs.KursDatum
                LDT_Kurse_Import = AktienKurs.UebernahmeKurs(LDT_Kurse_Import)
            Next
            ' True means the file was read into the table. It stays True even if the database step
            ' that follows throws.
            Import_Aktien_BoerseDe2 = True
            Wait(1)
            LBoo_ImportOK = True

            LInt_Anzahl = LListAktienKurs.Count
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_DBCommand As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_DBCommand, LBoo_ImportOK, LInt_ImportFenster, Protokoll, LDT_Kurse_Import,
                                  LvGitter_ImportListe, LInt_Anzahl, LStr_File_Name, LStr_Boerse,
                                   LDat_letztes_ImportDatum, LSQLServer)

        Catch ex As Exception
            LBoo_ImportOK = False
            Fehler.Anzeige("ERROR", "Import_Aktien_Boerse.de_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Sub Import_KGV(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date,
                          ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster,
                          ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView,
                          ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        Dim LInt_Anzahl_Nr As Integer
        Dim LStr_SuchText As String
        Dim LInt_Anzahl_Suchstring As Integer
        Dim LInt_Pos_SuchpositionWerte As Integer
        Dim LInt_SuchPos_Itempara As Integer
        Dim LStr_Trennzeichen As String
        Dim LStr_Waehrung As String
        Dim LBoo_ImportOK As Boolean = False
        Dim LStr_AktienName As String = ""

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Finanzierungsplanung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim LStr_Boerse As String = "PflegeKGV"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"

        Dim LInt_Anzahl As Integer = 0
        Dim LBoo_Import_Eintrag As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 15, Protokoll)
            Dim LDT_Kurse_Import As DataTable = FIMANAktienKGV.CreateImportTable(LStr_Boerse)
            Dim reader As StreamReader = Nothing
            Try
                ' Encoding.Default is the system ANSI code page on .NET Framework, so the file is
                ' read in that encoding rather than UTF-8.
                reader = New StreamReader(LStr_File_Name, Encoding.Default)
                Dim Zeile As String = String.Empty
                Do While Not reader.EndOfStream
                    Dim LBoo_Import As Boolean = True
                    ' Lesen der Startseite
                    Zeile = reader.ReadLine
                    ' Quotes are removed before splitting, so a semicolon inside a quoted field
                    ' still splits it.
                    Zeile = Zeile.Replace("""", "")
                    ' Lines without a semicolon are skipped and do not advance the record number.
                    If Zeile.IndexOf(";") >= 0 Then
                        Dim result() As String = Zeile.Split(";"c)
                        ' NR numbers the accepted lines from 1, in file order.
                        LInt_Anzahl_Nr += 1
                        Dim LRec_AktienKGV As FIMANAktienKGV = New FIMANAktienKGV
                        LRec_AktienKGV.NR = LInt_Anzahl_Nr
                        Dim LDatum_Import As Date
                        ' A date that can't be parsed with the current culture falls back to now.
                        If Date.TryParse(result(0), LDatum_Import) = False Then
                            LRec_AktienKGV.DATUM = Now.ToOADate
                        Else
                            LRec_AktienKGV.DATUM = LDatum_Import.ToOADate
                        End If
                        LRec_AktienKGV.ZEITRAUM = result(1)
                        LRec_AktienKGV.WKN = result(2)
                        LRec_AktienKGV.ISIN = result(3)
                        LRec_AktienKGV.KUERZEL = result(4)
                        LRec_AktienKGV.AKTIENFIRMA = result(5)
                        ' Each line needs at least fifteen fields. A shorter line throws to the
                        ' handler below, which ends the read with LBoo_ImportOK still False.
                        ' Numbers go through PunktUmwandlung and are parsed with the current
                        ' culture. A failed parse leaves 0, except for KGV, which skips the line.
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(6)), LRec_AktienKGV.KGV) = False Then
                            LBoo_Import = False
                        End If
                        LStr_Waehrung = result(3)
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(7)), LRec_AktienKGV.KCV) = False Then
                            LRec_AktienKGV.KCV = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(8)), LRec_AktienKGV.UMSATZ) = False Then
                            LRec_AktienKGV.UMSATZ = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(9)), LRec_AktienKGV.UMSATZWACHSTUM) = False Then
                            LRec_AktienKGV.UMSATZWACHSTUM = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(10)), LRec_AktienKGV.GEWINN_WACHSTUM) = False Then
                            LRec_AktienKGV.GEWINN_WACHSTUM = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(11)), LRec_AktienKGV.DIVIDENDE) = False Then
                            LRec_AktienKGV.DIVIDENDE = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(12)), LRec_AktienKGV.RENDITE) = False Then
                            LRec_AktienKGV.RENDITE = 0
                        End If
                        If Double.TryParse(Aktien_Modul.PunktUmwandlung(result(13)), LRec_AktienKGV.MARKTKAPITAL) = False Then
                            LRec_AktienKGV.MARKTKAPITAL = 0
                        End If
                        LRec_AktienKGV.INFOS = result(14)

                        LRec_AktienKGV.RESERVE1 = 0
                        LRec_AktienKGV.RESERVE2 = 0
                        LRec_AktienKGV.RESERVE3 = ""
                        LRec_AktienKGV.RESERVE4 = ""
                        LRec_AktienKGV.PROVIDER = "PflegeKGV"
                        If LBoo_Import = True Then LDT_Kurse_Import = LRec_AktienKGV.UebernahmeKurs(LDT_Kurse_Import)
                    End If
                Loop
                Wait(1)
                LBoo_ImportOK = True
                LInt_Anzahl = LInt_Anzahl_Nr
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 30, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_KGV_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try

            ' This runs even after a read error, using the rows gathered so far. LBoo_ImportOK
            ' tells Import_KGVDataTable whether reading finished.
            Dim LStr_DBCommand As String = FIMANAktienKGV.SQLCommandWKN
            Import_KGVDataTable(LStr_DBCommand, LBoo_ImportOK, LInt_ImportFenster, Protokoll, LDT_Kurse_Import,
                               LvGitter_ImportListe, LInt_Anzahl, LStr_File_Name, LStr_Boerse,
                                LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            LBoo_ImportOK = False
            Fehler.Anzeige("ERROR", "Import_KGV_Einlesen3", ex, ex.Message, True, True, False)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the 1-based position of the row tag, or 0 when it isn't found or LInt_SuchPosition
    ''' is not positive. A later search started past this position reaches the next row.
    ''' </summary>
    Public Function CortalConsors_de_WerteSuchen(ByVal LStr_Filename As String, ByVal LStr_InhaltTabelle As String,
                                                 ByVal LStr_ListeZeileTAG As String, ByVal LInt_SuchPosition As Integer,
                                                 ByVal LStr_Waehrung As String) As Integer
        Dim LInt_Pos As Integer = 0

        Try
            If LInt_SuchPosition > 0 Then
                LInt_Pos = InStr(LInt_SuchPosition, LStr_InhaltTabelle, LStr_ListeZeileTAG)

                If LInt_Pos > 0 Then
                    ' InStr is 1-based and Substring is 0-based, so Pos - 2 starts one character
                    ' before the tag. A tag found at position 10 gives index 8. A tag at position
                    ' 1 gives -1, which throws and is reported by the outer handler.
                    Dim LStr_NeuerInhalt As String = LStr_InhaltTabelle.Substring(LInt_Pos - 2)
                    Dim a_TYPE_DEF_TAG As TYPE_DEF_TAG

                    ' Each lookup continues in NeuerInhalt, the text after the previous match, so
                    ' the fields must appear in exactly this order within the row.
                    a_TYPE_DEF_TAG = TD_auslesen(LStr_NeuerInhalt, ":preferred_identifier"">", ">", "</a>")
                    Dim LStr_ISIN As String = a_TYPE_DEF_TAG.RueckgabeWert

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":name"">", ">", "</a>")
                    Dim LStr_Aktienfirma As String = Help.HTML_Wandler(a_TYPE_DEF_TAG.RueckgabeWert)

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":last_price"">", "", "<img src")
                    Dim LStr_Schlusskurs As String = a_TYPE_DEF_TAG.RueckgabeWert
                    ' "n.a." from the page is written as 0.
                    If LStr_Schlusskurs = "n.a." Then LStr_Schlusskurs = "0"

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":diff_rel"">", ">", "</span>")
                    Dim LStr_DIFF_REL As String = a_TYPE_DEF_TAG.RueckgabeWert

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":open_price"">", "", "</td>")
                    Dim LStr_KursOpen As String = a_TYPE_DEF_TAG.RueckgabeWert
                    If LStr_KursOpen = "n.a." Then LStr_KursOpen = "0"

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":high_price"">", "", "</td>")
                    Dim LStr_KursHigh As String = a_TYPE_DEF_TAG.RueckgabeWert
                    If LStr_KursHigh = "n.a." Then LStr_KursHigh = "0"

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":low_price"">", "", "</td>")
                    Dim LStr_KursLow As String = a_TYPE_DEF_TAG.RueckgabeWert
                    If LStr_KursLow = "n.a." Then LStr_KursLow = "0"

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":volume"">", "", "</td>")
                    Dim LStr_Umsatz As String = a_TYPE_DEF_TAG.RueckgabeWert
                    If LStr_Umsatz = "n.a." Then LStr_Umsatz = "0"
                    ' Dots are removed as thousands separators, so "1.234.567" becomes "1234567".
                    LStr_Umsatz = Replace(LStr_Umsatz, ".", "")

                    a_TYPE_DEF_TAG = TD_auslesen(a_TYPE_DEF_TAG.NeuerInhalt, ":time_date"">", "", "</td>")
                    ' The time is the first five characters. The date is the six characters from
                    ' index 8 with the current year appended, so every row is dated in the current
                    ' year. A shorter value throws, and no line is written.
                    Dim LStr_Zeit As String = a_TYPE_DEF_TAG.RueckgabeWert.Substring(0, 5)

                    Dim LStr_Datum As String = a_TYPE_DEF_TAG.RueckgabeWert.Substring(8, 6) & Format(Now, "yyyy")
                    LStr_Datum = Helper.DatumPruefen_Kursdownload(LStr_Datum)

                    Dim LBoo_HoherKurs As Boolean = False
                    Try
                        ' An open of "0", including one that came from "n.a.", skips the filter,
                        ' so the row is always written.
                        If LStr_KursOpen = "0" Then
                            LBoo_HoherKurs = False
                        Else
                            ' This is a plausibility filter. A row whose close is more than 15
                            ' times its open is dropped: an open of 10 with a close of 151 is
                            ' dropped, because 151 > 150. CInt rounds to whole numbers first. Text
                            ' it cannot convert throws, which also drops the row.
                            If CInt(LStr_Schlusskurs) > CInt(LStr_KursOpen) * 15 Then
                                LBoo_HoherKurs = True
                            End If
                        End If
                    Catch ex As Exception
                        LBoo_HoherKurs = True
                        Fehler.Anzeige("ERROR", "CortalConsors_de_WerteSuchen2", ex, ex.Message, True, True, False)
                    End Try
                    If LBoo_HoherKurs = False Then
                        ' The output line is ISIN;name;close;relative
                        ' change;open;high;low;volume;currency;time;date;News. That is twelve
                        ' fields, and the last is always the literal News.
                        Dim LStr_Zeile As String = LStr_ISIN & ";" & LStr_Aktienfirma & ";" & LStr_Schlusskurs & ";" & LStr_DIFF_REL & ";" & LStr_KursOpen & ";" &
                            LStr_KursHigh & ";" & LStr_KursLow & ";" & LStr_Umsatz &
                            ";" & LStr_Waehrung & ";" & LStr_Zeit & ";" & LStr_Datum & ";News"
                        ' HTML_Wandler runs over the whole line here, so the name passes through
                        ' it twice.
                        LStr_Zeile = Help.HTML_Wandler(LStr_Zeile)
                        ' This appends, so repeated calls add one line per row to the same file.
                        ' The file is created if it does not exist.
                        IO.File.AppendAllText(LStr_Filename, LStr_Zeile & System.Environment.NewLine)
                    End If
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CortalConsors_de_WerteSuchen", ex, ex.Message, True, True, False)
        End Try
        Return LInt_Pos
    End Function

End Module
