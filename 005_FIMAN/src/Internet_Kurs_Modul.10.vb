Imports System.IO
Imports FIMAN.HelperModul

Partial Module Internet_Kurs_Modul





    ''' <summary>
    ''' Writes intraday quotes only for shares already stored for the current mandant. Unknown
    ''' shares are skipped without a log entry. An empty list does nothing.
    ''' </summary>
    Public Sub Import_Intraday_Kursliste(KursListe As List(Of FIMANAktienKurs), ByVal LSQLServer As SQLDatenbank)

        If KursListe.Count > 0 Then

            For Each LKurs As FIMANAktienKurs In KursListe

                Dim LKursWert As New KursWert

                LKursWert.AKTIE = Help.HTML_Wandler(LKurs.AKTIENFIRMA)
                ' DATUM holds an OLE Automation date. For example, 43970.5 becomes 20.5.2020
                ' 12:00.
                LKursWert.DATUM = Date.FromOADate(LKurs.DATUM)
                ' Both intraday fields are written empty for every imported quote.
                LKursWert.IntradayConsorsbank = ""
                LKursWert.IntradayYahoo = ""
                LKursWert.ISIN = LKurs.ISIN
                LKursWert.KURSCLOSE = LKurs.KursClose
                LKursWert.KURSHIGH = LKurs.KursHigh
                LKursWert.KURSLOW = LKurs.KursLow
                LKursWert.KURSOPEN = LKurs.KursOpen
                LKursWert.SPLITTINGFAKTOR = LKurs.SPLITTINGFAKTOR
                LKursWert.TICKER = LKurs.TICKER
                LKursWert.WAEHRUNG = LKurs.Waehrung
                LKursWert.UMSATZ = LKurs.Umsatz
                LKursWert.WKN = LKurs.WKN
                LKursWert.Provider = LKurs.PROVIDER

                Dim LAktienName As New FIMANAktienName
                Dim LBoo_Aktie_gefunden As Boolean

                ' Looks the share up by name, WKN and ISIN for FIMANMandant.GMandant. Only a hit
                ' supplies NR_AKTIE, which the write below needs.
                LBoo_Aktie_gefunden = LAktienName.ReadAktieWknIsin(LKursWert.AKTIE, LKursWert.WKN, LKursWert.ISIN, LSQLServer, FIMANMandant.GMandant)

                If LBoo_Aktie_gefunden Then
                    LKursWert.NR_AKTIE = LAktienName.NR

                    ' A failed write is logged and the loop goes on with the next quote.
                    If Not Intraday_TagesKurse_Schreiben(LSQLServer, LKursWert) Then
                        Info_Zeile("ERROR", "Der Intraday-Kurs für " & LKursWert.AKTIE & " kann nicht gespeichert werden.", "", False)
                    End If

                End If


            Next

        End If

    End Sub

#Region "CortalConsors von Aktien-Stammdatenzeit.de CSV vom 19.5.2020  InternetKurse_CC ()"

    ' CortalConsors von Aktien-Stammdatenzeit.de CSV vom 19.5.2020  InternetKurse_CC ()

    Public Sub Import_CortalConsors(ByVal LStr_File_Name As String,
                            ByVal LDat_letztes_ImportDatum As Date,
                            ByVal Protokoll As FIMANProtokoll,
                            ByVal LInt_ImportFenster As ImportFenster,
                            ByVal LBoo_Kurse_ueberschreiben As Boolean,
                            ByVal LvGitter_ImportListe As ListView,
                            ByVal LBoo_UebernahmeInStammdaten As Boolean,
                            ByVal LSQLServer As SQLDatenbank)


        Dim ISIN As String = ""
        Dim LInt_AnzahlDatensaetzelesen As Integer
        GBoo_Berechnung_läuft = True

        ' New shares may be created in the master data only for an import run. Every other run
        ' kind forces this off.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Import Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()


        Dim Provider As String = "CortalConsors"

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        'Delemiter
        Dim LStr_Delemiter As String = ";"


        'Zähler Datensätze
        Dim LInt_Datensatz As Integer = 0

        ' Stays False unless the whole file was read, and is handed to Import_KurseDataTable.
        Dim LBoo_AbschlussFlag As Boolean = False


        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDtb_ImportDaten As DataTable = FIMANAktienKurs.CreateImportTable(Provider)

            'EINLESEN
            Dim objReader As System.IO.StreamReader = Nothing

            Try
                Dim Kursliste As New List(Of FIMANAktienKurs)
                Dim LBoo_Datumsform_TTMMYYYY As Boolean = True


                ' Parsing is done by Import_CortalConsorsDe_Liste with day-month-year dates. Only
                ' the finished list is used here.
                Kursliste = Import_CortalConsorsDe_Liste(LStr_File_Name, Provider, LDat_letztes_ImportDatum, LBoo_Datumsform_TTMMYYYY, Protokoll)

                For Each Kurs As FIMANAktienKurs In Kursliste

                    ' Ends as the date of the last quote in list order, not the latest date.
                    LDat_letztes_ImportDatum = Kurs.KursDatum

                    LDtb_ImportDaten = Kurs.UebernahmeKurs(LDtb_ImportDaten)

                Next

                HelperModul.Wait(1)

                ' Set only after every quote has been handed to the import table.
                LBoo_AbschlussFlag = True

                LInt_AnzahlDatensaetzelesen = Kursliste.Count


                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)


                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)


                Dim CommandWKN As String = FIMANAktienKurs.SQLCommandWKN()


                ' This sits inside the read Try, so an error while reading skips the database
                ' import.
                Import_KurseDataTable(CommandWKN, LBoo_AbschlussFlag, LInt_ImportFenster, Protokoll, LDtb_ImportDaten, LvGitter_ImportListe, LInt_AnzahlDatensaetzelesen, LStr_File_Name, Provider, LDat_letztes_ImportDatum, LSQLServer)


            Catch ex As Exception

                Fehler.Anzeige("ERROR", "Import_CortalConsors_Einlesen", ex, ex.Message, True, True, False)
            Finally

                If objReader IsNot Nothing Then
                    objReader.Close()
                End If

            End Try


        Catch ex As Exception
            LBoo_AbschlussFlag = False

            Fehler.Anzeige("ERROR", "Import_CortalConsors_Einlesen3", ex, ex.Message, True, True, False)

        End Try

    End Sub

    ' Version für CortalConsors Währungen
    Public Sub Import_CortalConsorsWaehrung(ByVal LStr_File_Name As String,
                                        ByVal LDat_letztes_ImportDatum As Date,
                                        ByVal Protokoll As FIMANProtokoll,
                                        ByVal LInt_ImportFenster As ImportFenster,
                                        ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                        ByVal LvGitter_ImportListe As ListView,
                                        ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                        ByVal LSQLServer As SQLDatenbank)


        Dim ISIN As String = ""
        Dim LInt_AnzahlDatensaetzelesen As Integer
        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Import Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()


        Dim Provider As String = "CortalConsors"

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        'Delemiter
        Dim LStr_Delemiter As String = ";"


        'Zähler Datensätze
        Dim LInt_Datensatz As Integer = 0

        Dim LBoo_AbschlussFlag As Boolean = False


        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDtb_ImportDaten As DataTable = FIMANAktienKurs.CreateImportTable(Provider)

            'EINLESEN
            Dim objReader As System.IO.StreamReader = Nothing

            Try

                ' Encoding.Default is the system ANSI code page, not UTF-8.
                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                Dim LStr_Waehrung As String
                Dim LStr_Datum As String

                Do While objReader.EndOfStream = False

                    Dim Datum_ok As Boolean = True


                    ' Quotes are removed before splitting, so a quoted field that contains ";" is
                    ' split into two fields.
                    LStr_Zeile = (objReader.ReadLine).Replace("""", "") ' Der Filter wurde manuell vergeben

                    ' Lines without ";" are treated as the header and skipped. Such lines are not
                    ' counted.
                    If LStr_Zeile.IndexOf(";") < 0 Then
                        ' Dies ist keine Datenzeile, darf gelesen werden, denn es ist die Kopfzeile welche die Titel enthält
                    Else

                        ' A data line needs at least 11 fields. A shorter line throws, and the
                        ' Catch below ends reading for the whole file.
                        Dim Telegramm() As String = LStr_Zeile.Split(";")


                        ' Counts every data line, including lines later dropped for a bad price or
                        ' date. NR follows this count.
                        LInt_Datensatz += 1

                        Dim LKurs As New FIMANAktienKurs

                        LKurs.NR = LInt_Datensatz

                        LKurs.WKN = Telegramm(0)
                        LKurs.AKTIENFIRMA = Telegramm(1)
                        Dim LStr_Punkt As String

                        LStr_Punkt = PunktUmwandlung(Telegramm(2))

                        ' An unreadable close price drops the row. Datum_ok covers both price and
                        ' date.
                        If Double.TryParse(LStr_Punkt, LKurs.KursClose) Then
                        Else
                            Datum_ok = False
                        End If

                        LStr_Waehrung = Telegramm(3)

                        LStr_Punkt = PunktUmwandlung(Telegramm(4))
                        ' Open, high, low and turnover fall back to 0 when they cannot be parsed.
                        If Double.TryParse(LStr_Punkt, LKurs.KursOpen) Then
                        Else
                            LKurs.KursOpen = 0
                        End If

                        LStr_Punkt = PunktUmwandlung(Telegramm(5))
                        If Double.TryParse(LStr_Punkt, LKurs.KursHigh) Then
                        Else

                            LKurs.KursHigh = 0
                        End If

                        LStr_Punkt = PunktUmwandlung(Telegramm(6))
                        If Double.TryParse(LStr_Punkt, LKurs.KursLow) Then
                        Else

                            LKurs.KursLow = 0
                        End If

                        LStr_Punkt = PunktUmwandlung(Telegramm(7))
                        If Double.TryParse(LStr_Punkt, LKurs.Umsatz) Then
                        Else
                            LKurs.Umsatz = 0
                        End If

                        ' The stored currency comes from field 8. Fields 3 and 9 are only read
                        ' into LStr_Waehrung, which is never stored.
                        LKurs.Waehrung = Telegramm(8)
                        LStr_Waehrung = Telegramm(9)
                        LStr_Datum = Telegramm(10)


                        'Konvertierung Text in Datum
                        If Date.TryParse(LStr_Datum, LKurs.KursDatum) Then
                        Else
                            Datum_ok = False
                        End If


                        'Daten, welche in der Schnittstelle nicht vorhanden sind
                        LKurs.ISIN = ""
                        LKurs.Info = ""
                        LKurs.TICKER = ""
                        LKurs.ERSATZ1 = ""
                        LKurs.ERSATZ2 = ""

                        'Sonstige Daten

                        LKurs.SPLITTINGFAKTOR = 1
                        ' The euro factor follows the row's own currency.
                        LKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Kurs)

                        LKurs.PROVIDER = "CortalConsors"

                        'DATEN_UEBERNAHME
                        If Datum_ok Then

                            LKurs.DATUM = LKurs.KursDatum.ToOADate
                            ' Keeps the reference import date in step with each accepted row.
                            LDat_letztes_ImportDatum = ImportDatum_checken(LKurs.KursDatum, LDat_letztes_ImportDatum)

                            LDtb_ImportDaten = LKurs.UebernahmeKurs(LDtb_ImportDaten)


                        End If

                    End If

                Loop

                HelperModul.Wait(1)

                ' Reached only if the whole file was read without an exception.
                LBoo_AbschlussFlag = True

                ' This count includes rows dropped for a bad price or date.
                LInt_AnzahlDatensaetzelesen = LInt_Datensatz

                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)


                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim CommandWKN As String = FIMANAktienKurs.SQLCommandWKN()
                ' Quotes are matched by WKN, because this file has no ISIN.
                Import_KurseDataTable(CommandWKN, LBoo_AbschlussFlag, LInt_ImportFenster, Protokoll, LDtb_ImportDaten, LvGitter_ImportListe, LInt_AnzahlDatensaetzelesen, LStr_File_Name, Provider, LDat_letztes_ImportDatum, LSQLServer)


            Catch ex As Exception

                Fehler.Anzeige("ERROR", "Import_CortalConsorsWaehrung_Einlesen", ex, ex.Message, True, True, False)
            Finally

                If objReader IsNot Nothing Then
                    objReader.Close()
                End If

            End Try


        Catch ex As Exception
            LBoo_AbschlussFlag = False

            Fehler.Anzeige("ERROR", "Import_CortalConsorsWaehrung_Einlesen3", ex, ex.Message, True, True, False)

        End Try
    End Sub

#End Region

#Region "Kurse.de CSV vom 19.5.2020  InternetKurse_DE ()"
    'Kurse.de CSV vom 19.5.2020  InternetKurse_DE ()

    ' Version für Kurse.de vom 19.5.2020
    Public Sub Import_KurseDe(ByVal LStr_File_Name As String,
                            ByVal LDat_letztes_ImportDatum As Date,
                            ByVal Protokoll As FIMANProtokoll,
                            ByVal LInt_ImportFenster As ImportFenster,
                            ByVal LBoo_Kurse_ueberschreiben As Boolean,
                            ByVal LvGitter_ImportListe As ListView,
                            ByVal LBoo_UebernahmeInStammdaten As Boolean,
                            ByVal LSQLServer As SQLDatenbank)

        Dim LInt_AnzahlDatensaetzelesen As Integer
        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Import Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim Provider As String = "KurseDe"

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        'Delemiter
        Dim LStr_Delemiter As String = ";"


        'Zähler Datensätze
        Dim LInt_Datensatz As Integer = 0

        Dim LBoo_AbschlussFlag As Boolean = False


        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)


            Dim LDtb_ImportDaten As DataTable = FIMANAktienKurs.CreateImportTable(Provider)

            'EINLESEN
            Dim objReader As System.IO.StreamReader = Nothing

            'Datum vom Neueinlesen
            Dim LDat_Importdatum As Date

            Dim LStr_Datum As String

            Try

                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_Zeile As String = String.Empty


                Do While objReader.EndOfStream = False

                    Dim Datum_ok As Boolean = True


                    ' Quotes are removed before splitting, so a quoted ";" splits the field.
                    LStr_Zeile = (objReader.ReadLine).Replace("""", "") ' Der Filter wurde manuell vergeben

                    If LStr_Zeile.IndexOf(";") < 0 Then
                        ' Dies ist keine Datenzeile, darf gelesen werden, denn es ist die Kopfzeile welche die Titel enthält
                    Else

                        ' A data line needs at least 9 fields, or the Catch ends reading.
                        Dim Telegramm() As String = LStr_Zeile.Split(";")


                        LInt_Datensatz += 1

                        Dim LKurs As New FIMANAktienKurs

                        LKurs.NR = LInt_Datensatz

                        ' This file carries name, ISIN and ticker, but no WKN.
                        LKurs.AKTIENFIRMA = Telegramm(0)
                        LKurs.ISIN = Telegramm(1)
                        LKurs.TICKER = Telegramm(2)
                        Dim LStr_Punkt As String

                        LStr_Punkt = PunktUmwandlung(Telegramm(3))

                        If Double.TryParse(LStr_Punkt, LKurs.KursClose) Then
                        Else
                            Datum_ok = False
                        End If

                        ' Only field 8 is kept as the date. Fields 4 to 7 must still exist.
                        LStr_Datum = Telegramm(4)
                        LStr_Datum = Telegramm(5)
                        LStr_Datum = Telegramm(6)
                        LStr_Datum = Telegramm(7)
                        LStr_Datum = Telegramm(8)

                        'Konvertierung Text in Datum
                        If Date.TryParse(LStr_Datum, LKurs.KursDatum) Then
                        Else
                            Datum_ok = False
                        End If


                        'Daten, welche in der Schnittstelle nicht vorhanden sind
                        LKurs.WKN = ""
                        ' Only the close price comes from the file. Open, high, low and turnover
                        ' are stored as 0.
                        LKurs.KursOpen = 0
                        LKurs.KursHigh = 0
                        LKurs.KursLow = 0
                        LKurs.Umsatz = 0
                        LKurs.Info = ""
                        LKurs.ERSATZ1 = ""
                        LKurs.ERSATZ2 = ""

                        'Sonstige Daten

                        LKurs.SPLITTINGFAKTOR = 1
                        ' The euro factor depends on Help.Waehrung_Nr for every row, not on a
                        ' currency in the file.
                        LKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)

                        LKurs.PROVIDER = "KurseDe"

                        'DATEN_UEBERNAHME
                        If Datum_ok Then

                            LKurs.DATUM = LKurs.KursDatum.ToOADate

                            ' LDat_Importdatum starts at Date.MinValue, so the first valid row
                            ' always passes. After that, only a newer date updates the import
                            ' date.
                            If LKurs.KursDatum > LDat_Importdatum Then
                                LDat_Importdatum = LKurs.KursDatum
                                LDat_letztes_ImportDatum = ImportDatum_checken(LKurs.KursDatum, LDat_letztes_ImportDatum)
                            End If

                            LDtb_ImportDaten = LKurs.UebernahmeKurs(LDtb_ImportDaten)

                        End If

                    End If

                Loop


                ' If reading fails partway, this stays False.
                LBoo_AbschlussFlag = True

                LInt_AnzahlDatensaetzelesen = LInt_Datensatz

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

            Catch ex As Exception


                Fehler.Anzeige("ERROR", "Import_KurseDe_Einlesen", ex, ex.Message, True, True, False)
            Finally

                If objReader IsNot Nothing Then
                    objReader.Close()
                End If

            End Try

            ' This runs even after a read error. It then gets the rows collected so far, with
            ' LBoo_AbschlussFlag False. Quotes are matched by ISIN, because this file has no WKN.
            Dim CommandISIN As String = FIMANAktienKurs.SQLCommandISIN()
            Import_KurseDataTable(CommandISIN, LBoo_AbschlussFlag, LInt_ImportFenster, Protokoll, LDtb_ImportDaten, LvGitter_ImportListe, LInt_AnzahlDatensaetzelesen, LStr_File_Name, Provider, LDat_letztes_ImportDatum, LSQLServer)


        Catch ex As Exception
            LBoo_AbschlussFlag = False

            Fehler.Anzeige("ERROR", "Import_KurseDe_Einlesen3", ex, ex.Message, True, True, False)

        End Try

    End Sub

#End Region

#Region "Links von Aktien-Stammdatenzeit 19.5.2020  InternetKurse_LINK()"

    ' Links von Aktien-Stammdatenzeit 19.5.2020  InternetKurse_LINK()
    Public Sub Import_Links(ByVal LStr_File_Name As String,
                            ByVal LStr_Kennung As String,
                            ByVal Protokoll As FIMANProtokoll,
                            ByVal LInt_ImportFenster As ImportFenster,
                            ByVal LBoo_Protokoll_sichern As Boolean,
                            ByVal LBoo_Kurse_ueberschreiben As Boolean,
                            ByVal LvGitter_ImportListe As ListView,
                            ByVal LBoo_UebernahmeInStammdaten As Boolean,
                            ByVal LSQLServer As SQLDatenbank)

        Dim LintAnzahlDatensaetze As Long
        Dim LintVerarbeiteteDatensaetze As Long
        Dim Dbl_DatensaetzeGesamt As Double
        Dim Dbl_DatensaetzeImportiert As Double

        OKON()

        GBoo_Berechnung_läuft = True

        Try

            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

            MDou_Beginn_Zeit = Now.ToOADate

            Try
                Dim hndFileInUse As Integer

                ' FileClose on the fresh handle makes sure it is not still open before FileOpen.
                hndFileInUse = FreeFile()

                FileClose(hndFileInUse)

                ' The link file is read line by line. Each line has the form "Key:Value".
                FileOpen(hndFileInUse, LStr_File_Name, OpenMode.Input, OpenAccess.Read, OpenShare.Default)

                'Sperrung 
                Lock(hndFileInUse)

                'Datensatz oder nicht
                Dim LBoo_Datensatz_ok As Boolean = False

                ' These values are not reset between records. A record that leaves out a key keeps
                ' the value from the previous record.
                Dim Links_ISIN As String = ""
                Dim Links_WKN As String = ""
                Dim Links_TICKER As String = ""
                Dim Links_QUELLE As String = ""
                Dim link As String = ""

                Dim Spalte As String = "PFLEGE"

                Do While Not EOF(hndFileInUse)
                    'Abbruch der Berechnung
                    If GBoo_Berechnungs_Abbruch Then
                        FileClose(hndFileInUse)
                        GBoo_Berechnung_läuft = False
                        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
                        Exit Sub
                    End If

                    Dim LStr_Zeile As String

                    Dim laenge As Long


                    LStr_Zeile = LineInput(hndFileInUse)

                    ' HTML entities are converted before the key is matched.
                    LStr_Zeile = Help.HTML_Wandler(LStr_Zeile)

                    Dbl_DatensaetzeGesamt += 1
                    laenge = Len(LStr_Zeile)
                    LintVerarbeiteteDatensaetze += laenge

                    Dim percent As Integer
                    If LintAnzahlDatensaetze <> 0 Then
                        percent = (LintVerarbeiteteDatensaetze / LintAnzahlDatensaetze) * 100
                    End If

                    ' Pads and cuts every line to exactly 200 characters. Text past 200 characters
                    ' is lost, and the trailing padding is why the values are trimmed.
                    LStr_Zeile = Microsoft.VisualBasic.Left(LStr_Zeile & Microsoft.VisualBasic.Space(200), 200)
                    ' Apostrophes are removed from the whole line, values included.
                    LStr_Zeile = LStr_Zeile.Replace("'", "")

                    ' Runs for every line of the file, blank lines included.
                    Call Wait(1)

                    If Trim(LStr_Zeile) = "" Then
                    Else

                        If LStr_Zeile.IndexOf(":") < 0 Then
                        Else

                            ' The key keeps its colon, for example "ISIN:". Matching is
                            ' case-sensitive.
                            Dim Inhaltsname As String = LStr_Zeile.Substring(0, LStr_Zeile.IndexOf(":") + 1)
                            ' Because of the padding, this is False only when the colon is the
                            ' 200th character.
                            If Inhaltsname.Length < LStr_Zeile.Length Then

                                Dim Inhalt As String = LStr_Zeile.Substring(LStr_Zeile.IndexOf(":") + 1, LStr_Zeile.Length - LStr_Zeile.IndexOf(":") - 1)

                                Select Case Inhaltsname
                                    ' Inhaltbestimmung
                                    Case "BEM:"
                                        'Nichts tun
                                    Case "TR:"
                                        LBoo_Datensatz_ok = True
                                    Case "ISIN:"
                                        Links_ISIN = Trim(Inhalt)
                                    Case "WKN:"
                                        Links_WKN = Trim(Inhalt)
                                    Case "TICKER:"
                                        Links_TICKER = Trim(Inhalt)
                                    Case "Quelle:"
                                        Links_QUELLE = Trim(Inhalt)
                                    Case "Link:"
                                        link = Trim(Inhalt)
                                End Select

                                'Datensatz übernehmen
                                If LBoo_Datensatz_ok Then

                                    Dim LGesellschaftLink As New FIMANAktienLinks
                                    LGesellschaftLink.ISIN = Links_ISIN
                                    LGesellschaftLink.WKN = Links_WKN
                                    LGesellschaftLink.TICKER = Links_TICKER
                                    LGesellschaftLink.QUELLE = Links_QUELLE
                                    LGesellschaftLink.LINK = link
                                    LGesellschaftLink.DATUM = Now

                                    Try

                                        If Not link = "" And Not link = Nothing Then

                                            ' Each link is fetched from the internet, and the
                                            ' trimmed page text is stored as INHALT.
                                            LGesellschaftLink.INHALT = Trim(Internet_Modul.Internet_Readfile(link, Protokoll, False))

                                            ' A rejected link is logged, and the import continues
                                            ' with the next record.
                                            If Not LGesellschaftLink.Add(LSQLServer, FIMANMandant.GMandant) Then
                                                Hauptprotokoll_anzeigen("Import-Links", Protokoll, "Der Link " & link & " zur Quelle" & " " & Links_QUELLE & " konnte nicht importiert werden", AgentenSpeakIcons.Information)
                                            Else
                                                Dbl_DatensaetzeImportiert += 1
                                            End If

                                        End If

                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "Import_Links3", ex, ex.Message, True, True, False)
                                    End Try

                                    ' Cleared so that only the next "TR:" line stores another
                                    ' record.
                                    LBoo_Datensatz_ok = False

                                End If
                            End If
                        End If
                    End If

                Loop

                'Sperrung entfernen
                Unlock(hndFileInUse)

                'Datei schließen
                FileClose(hndFileInUse)

                Hauptprotokoll_anzeigen("Import-Links", Protokoll, "Von " & Dbl_DatensaetzeGesamt.ToString & " Datensätzen, wurden " & Dbl_DatensaetzeImportiert.ToString & " eingelesen", AgentenSpeakIcons.Asistent)

                Dim LDat_Importdauer_Ende As Double
                Dim Importdauer As Double

                LDat_Importdauer_Ende = Now.ToOADate
                ' The difference of two OLE Automation dates is in days. For example, 0.0125 days
                ' is shown as 0:18:00. Durations of 24 hours or more wrap around.
                Importdauer = LDat_Importdauer_Ende - MDou_Beginn_Zeit
                Hauptprotokoll_anzeigen("Import-Links", Protokoll, "Importdauer: " & Format(Date.FromOADate(Importdauer), "H:mm:ss"), AgentenSpeakIcons.Asistent)
                Hauptprotokoll_anzeigen("Import-Links", Protokoll, "Datenimport LINKS ist beendet ...", AgentenSpeakIcons.Asistent)

                Dim Letztes_Importdatum As String = ""

                If Val(Letztes_Importdatum) > 0 Then
                    If LBoo_Protokoll_sichern Then
                        Letztes_Importdatum = DateValue(Letztes_Importdatum).ToOADate.ToString
                        Protokoll_sichern_letzter_Import(LvGitter_ImportListe, Spalte, Letztes_Importdatum, True, LSQLServer, 2)
                    End If
                End If

                ' Resets the running flag and hides the progress bar when the import ends.
                GBoo_Berechnung_läuft = False

                ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Links", ex, ex.Message, True, True, False)
            End Try

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Links2", ex, ex.Message, True, True, False)
        End Try
        ' Also cleared when an exception was caught above.
        GBoo_Berechnung_läuft = False
    End Sub
#End Region

End Module
