Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Reads a semicolon file with date, name, WKN, close, currency, units, open, high and low per
    ''' line. The collected rows go to Import_KurseDataTable, which does the import, merge and log.
    ''' </summary>
    Sub Import_Stocks4(LStr_File_Name As String _
                      , LDat_letztes_ImportDatum As DateTime _
                      , Protokoll As FIMANProtokoll _
                      , LInt_ImportFenster As ImportFenster _
                      , LBoo_Kurse_ueberschreiben As Boolean _
                      , LvGitter_ImportListe As ListView _
                      , LBoo_UebernahmeInStammdaten As Boolean _
                      , LSQLServer As SQLDatenbank)

        Dim LStr_Merge As String

        GBoo_Berechnung_läuft = True
        ' New master data may be created from the import only for a single-title log. Any other
        ' log kind forces it off, whatever the caller passes.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einzeltitel Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If


        OKON() ' Beginn für Sql-Servertransaction erstellen
        Dim LDat_HoechstesImportDatum As Date
        Dim LStr_Provider As String = "Stocks4"

        ' 1. Anzeige
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)


        Dim Lint_Kurse As Integer
        Dim LBOo_Import_ok As Boolean
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Merge = ";"
        Lint_Kurse = 0
        LBOo_Import_ok = False
        Try

            ' 10. Anzeige
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDta_Import_Kurse As DataTable
            ' The import table is built for this provider name, and rows reach it only through
            ' UebernahmeKurs.
            LDta_Import_Kurse = FIMANAktienKurs.CreateImportTable(LStr_Provider)

            ' Einlesen der csv-Datei
            Dim reader As System.IO.StreamReader = Nothing
            ' The inner Catch handles errors from reading and merging. The outer Catch only sees
            ' errors from the progress display and table creation before the file is opened.
            ' Neither rethrows.
            Try
                reader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_InputLine As String = String.Empty
                Dim LInt_Zeilen_Gesamt As Integer
                Dim LStr_Kontrolle As String = ""
                ' Loop over each line in file
                While Not reader.EndOfStream

                    ' The flag is reset for each line, so a parse failure drops only its own line.
                    Dim LBoo_Import_ok_Zeile = True
                    LStr_InputLine = reader.ReadLine().Replace("""", "")
                    ' Only a line with a semicolon after its first character is parsed. A line
                    ' without one, or one that starts with it, is skipped and not counted.
                    If LStr_InputLine.IndexOf(";") > 0 Then

                        ' A line with fewer than nine fields throws at the index access below. The
                        ' inner Catch reports it, the rest of the file is not read, and
                        ' Import_KurseDataTable is not called.
                        Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))

                        ' The line is counted before it is validated, so Lint_Kurse also includes
                        ' lines that are rejected for a bad date or close price, and any header
                        ' line that contains semicolons.
                        LInt_Zeilen_Gesamt += 1

                        Dim LObj_Import_Kurs As New FIMANAktienKurs
                        LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                        ' TryParse uses the current culture, so the date format in the file has to
                        ' match the regional settings of the machine.
                        If DateTime.TryParse(LStrA_Zeile(0), LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False

                        LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(1)
                        LObj_Import_Kurs.WKN = LStrA_Zeile(2)

                        Dim LStr_Zahl As String
                        LStr_Zahl = PunktUmwandlung(LStrA_Zeile(3))
                        ' A line is rejected only for an unparseable date or close price. Open,
                        ' high and low fall back to 0 instead.
                        If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                        LStr_Kontrolle = LStrA_Zeile(4) ' Währung

                        LStr_Kontrolle = LStrA_Zeile(5) ' Stücke (fest = 1)

                        LStr_Zahl = Aktien_Modul.PunktUmwandlung(LStrA_Zeile(6)) ' Open
                        If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursOpen) = False Then
                            LObj_Import_Kurs.KursOpen = 0
                        End If

                        LStr_Zahl = Aktien_Modul.PunktUmwandlung(LStrA_Zeile(7)) ' High
                        If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursHigh) = False Then
                            LObj_Import_Kurs.KursHigh = 0
                        End If

                        LStr_Zahl = Aktien_Modul.PunktUmwandlung(LStrA_Zeile(8)) '   Low
                        If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursLow) = False Then
                            LObj_Import_Kurs.KursLow = 0
                        End If

                        LObj_Import_Kurs.Umsatz = 0 ' Umsatz gibt es nicht

                        LObj_Import_Kurs.ISIN = ""
                        LObj_Import_Kurs.Info = ""
                        LObj_Import_Kurs.TICKER = ""
                        LObj_Import_Kurs.ERSATZ1 = ""
                        LObj_Import_Kurs.ERSATZ2 = ""
                        LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                        ' The factor depends only on Waehrung_Nr, so every line gets the same
                        ' factor whatever its currency column holds.
                        LObj_Import_Kurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
                        LObj_Import_Kurs.PROVIDER = "Stocks4"


                        If LBoo_Import_ok_Zeile = True Then

                            ' DATUM holds the date as an OLE Automation serial: whole days from
                            ' that epoch, with the time of day as a fraction, so 12:00 adds 0.5.
                            LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                            ' LDat_HoechstesImportDatum starts at the Date default (year 1), so
                            ' the first accepted line always passes. ImportDatum_checken runs only
                            ' when a line raises this maximum. The other two routines call it for
                            ' every accepted line.
                            If LObj_Import_Kurs.KursDatum > LDat_HoechstesImportDatum Then
                                LDat_HoechstesImportDatum = LObj_Import_Kurs.KursDatum
                                ' LDat_letztes_ImportDatum is ByVal, so this update stays local.
                                ' It reaches Import_KurseDataTable but not the caller.
                                LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)
                            End If

                            ' The table returned by UebernahmeKurs is used from here on.
                            LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                        End If
                    End If

                End While

                ' This is set after the loop however many lines were accepted. A file with no
                ' valid line still goes on to Import_KurseDataTable with an empty table.
                LBOo_Import_ok = True
                Lint_Kurse = LInt_Zeilen_Gesamt

                ' 20. Anzeige
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                ' This provider fills WKN and leaves ISIN empty, and the WKN command is chosen to
                ' match.
                Dim LStr_SQlCommand As String = FIMANAktienKurs.SQLCommandWKN

                ' Import, Merge und Protokoll in einem großen Subroutine
                Import_KurseDataTable(LStr_SQlCommand, LBOo_Import_ok, LInt_ImportFenster, Protokoll _
                                      , LDta_Import_Kurse, LvGitter_ImportListe, Lint_Kurse, LStr_File_Name _
                                      , LStr_Provider, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Stocks4_Einlesen", ex, ex.Message, True, True, False)
            Finally
                ' The file is also closed when Import_KurseDataTable throws, because that call
                ' sits inside this Try. The file stays open during the whole database merge.
                If reader IsNot Nothing Then reader.Close()
            End Try

        Catch ex As Exception
            LBOo_Import_ok = False
            Fehler.Anzeige("ERROR", "Import_Stocks4_Einlesen3", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Reads a file whose layout is detected line by line from its field count (12, 7 or 8).
    ''' Returns True only if at least one line passed the date and close-price parsing. The result
    ''' says nothing about Import_KurseDataTable, so True comes back even if the merge throws after
    ''' a good line.
    ''' </summary>
    Function Import_AllianzHomepage(LStr_File_Name As String _
                               , Protokoll As FIMANProtokoll _
                               , LInt_ImportFenster As ImportFenster _
                               , LBoo_Kurse_ueberschreiben As Boolean _
                               , LvGitter_ImportListe As ListView _
                               , LBoo_UebernahmeInStammdaten As Boolean _
                               , LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Import_ok1 As Boolean = False

        Dim LStr_Merge As String
        ' Local and starting at the Date default. The other two routines take the last import date
        ' from the caller.
        Dim LDat_letztes_ImportDatum As Date

        Dim LStr_Stand As String = ""
        Dim LInt_ungueltigeZeilen As Integer = 0
        Dim LInt_Spaltenzahl As Integer = 0

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einzeltitel Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON() ' Beginn für Sql-Servertransaction erstellen
        Dim LStr_Provider As String = "Allianz-Homepage"

        ' 1. Anzeige
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Dim Lint_Kurse As Integer
        Dim LBOo_Import_ok As Boolean
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Merge = ";"
        Lint_Kurse = 0
        LBOo_Import_ok = False
        Try

            ' 10. Anzeige
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDta_Import_Kurse As DataTable
            LDta_Import_Kurse = FIMANAktienKurs.CreateImportTable(LStr_Provider)

            ' Einlesen der csv-Datei
            Dim reader As System.IO.StreamReader = Nothing
            Try
                reader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_InputLine As String = String.Empty
                Dim LInt_Zeilen_Gesamt As Integer

                Dim LStr_ErsatzDateTimeStamp As String = ""

                ' Loop over each line in file
                Do While Not reader.EndOfStream

                    Dim LBoo_Import_ok_Zeile = True
                    LStr_InputLine = reader.ReadLine().Replace("""", "")

                    ' "Export Date: " is 13 characters long, so Mid starts at position 14 and
                    ' takes 10 characters, the date in the form yyyy/mm/dd. The stamp is kept for
                    ' all following lines until another header line or a field date replaces it.
                    If HelperModul.LeftS(LStr_InputLine, 12) = "Export Date:" Then
                        ' Export Date: 2021/05/21 (04:52) Time Zone: CEST. Please refer to our Disclaimer at: https://opendatacommunity.eu/disclaimer/

                        LStr_ErsatzDateTimeStamp = Mid(LStr_InputLine, 14, 10).ToString

                    End If

                    ' "Exported date: " is 15 characters long, so the date starts at position 16.
                    If HelperModul.LeftS(LStr_InputLine, 14) = "Exported date:" Then
                        ' Export Date: 2021/05/21 (04:52) Time Zone: CEST. Please refer to our Disclaimer at: https://opendatacommunity.eu/disclaimer/

                        LStr_ErsatzDateTimeStamp = Mid(LStr_InputLine, 16, 10).ToString

                    End If

                    ' Quotes were stripped when the line was read, so a semicolon inside a quoted
                    ' field counts as a separator and changes the field count that selects the
                    ' layout.
                    If LStr_InputLine.Split(Char.Parse(";")).Length = 12 Then ' 12 Spalten
                        ' 1. Version aus dem Jahre 2021: 
                        'DTC Data ID;ISIN;Name;containerName;data;ID;type;valuationDate;isback;UPSERT_DT;varname;varvalue
                        'DE0005760029;"DE0005760029;DWS Vermögensbildungsgesellschaft mbH;;DWS Vermögensbildungsgesellschaft mbH;;;2021"/05/21"";Letzter%20Preis;2021/05/21;-;2021/05/21;bondPrice;101.04
                        LStr_Stand = "Stand 22.05.2021"
                        ' 2. Version aus dem Jahre 2021: 
                        'DTC Data ID;ISIN;Name;containerName;data;ID;type;valuationDate;isback;UPSERT_DT;varname;varvalue
                        'DE0005760029;"DE0005760029;DWS Vermögensbildungsgesellschaft mbH;;DWS Vermögensbildungsgesellschaft mbH;;;2021/05/21""";Letzter%20Preis;2021/05/21;-;2021/05/21;bondPrice;101.04

                        Dim LString_Zeile As String = LStr_InputLine
                        If LString_Zeile.IndexOf(";") < 0 Then
                            ' keine Aktiendaten
                        Else
                            ' Systax:
                            'DE0005760029;"DE0005760029;DWS Vermögensbildungsgesellschaft mbH;;DWS Vermögensbildungsgesellschaft mbH;;;2021/05/21""";Letzter%20Preis;2021/05/21;-;2021/05/21;bondPrice;101.04
                            Dim LStrA_Zeile() As String = LString_Zeile.Split(CChar(";"))

                            If LStrA_Zeile.Length = 12 Then
                                LInt_Zeilen_Gesamt += 1

                                Dim LObj_Import_Kurs As New FIMANAktienKurs
                                LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(0)
                                LObj_Import_Kurs.WKN = ""
                                ' DE000A0X9USO
                                LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                                LObj_Import_Kurs.Waehrung = LStrA_Zeile(5)

                                Dim LStr_Zahl As String
                                LStr_Zahl = PunktUmwandlung(LStrA_Zeile(6))
                                If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                LObj_Import_Kurs.KursOpen = 0
                                LObj_Import_Kurs.KursHigh = 0
                                LObj_Import_Kurs.KursLow = 0
                                LObj_Import_Kurs.Umsatz = 0

                                If DateTime.TryParse(LStr_ErsatzDateTimeStamp, LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False

                                LObj_Import_Kurs.Info = ""
                                LObj_Import_Kurs.TICKER = ""
                                LObj_Import_Kurs.ERSATZ1 = ""
                                LObj_Import_Kurs.ERSATZ2 = ""
                                LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                ' Here the factor follows the currency of each line.
                                LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                LObj_Import_Kurs.PROVIDER = "Allianz"

                                If LBoo_Import_ok_Zeile = True Then

                                    LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                    LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    LBoo_Import_ok1 = True ' wenigstens eine Kurszeile ist fehlerfrei
                                End If
                            Else
                                ' Spaltenzahl ist ungültig
                                LInt_ungueltigeZeilen += 1
                                LInt_Spaltenzahl = LStrA_Zeile.Length
                            End If
                        End If
                    ElseIf LStr_InputLine.Split(Char.Parse(";")).Length = 7 Then
                        ' 3. Version aus dem Jahre 2021: 
                        'Stand: 25.11.2021
                        '
                        'DTC Data ID;ISIN;Name;containerName;data;Währung;valuationDate;isback;UPSERT_DT;varname;varvalue
                        'DE0005760029;DE0005760029;DWS Vermögensbildungsgesellschaft mbH;;DWS Vermögensbildungsgesellschaft mbH;EUR;101.04;2021  /  11  /  25 ;-;2021  /  11  /  25 ;bondPrice;101.04
                        LStr_Stand = "Stand 25.11.2021"

                        ' Systax:
                        'DE0005760029;DE0005760029;DWS Vermögensbildungsgesellschaft mbH;;DWS Vermögensbildungsgesellschaft mbH;EUR;101.04;2021  /  11  /  25 ;-;2021  /  11  /  25 ;bondPrice;101.04
                        Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))

                        ' Field positions in this layout are name 0, ISIN 1, date 2, currency 4
                        ' and close 6. Fields 3 and 5 are not read.
                        If LStrA_Zeile.Length = 7 Then
                            LInt_Zeilen_Gesamt += 1

                            Dim LObj_Import_Kurs As New FIMANAktienKurs
                            LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                            LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(0)
                            LObj_Import_Kurs.WKN = ""
                            ' DE000A0X9USO
                            LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                            LObj_Import_Kurs.Waehrung = LStrA_Zeile(4)

                            Dim LStr_Zahl As String
                            LStr_Zahl = PunktUmwandlung(LStrA_Zeile(6))
                            If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                            LObj_Import_Kurs.KursOpen = 0
                            LObj_Import_Kurs.KursHigh = 0
                            LObj_Import_Kurs.KursLow = 0
                            LObj_Import_Kurs.Umsatz = 0

                            ' Field 2 holds text like "Stand dd.mm.yyyy". Removing "Stand" and all
                            ' spaces leaves "dd.mm.yyyy" for TryParse. The value also replaces any
                            ' stamp taken from an export-date line.
                            LStr_ErsatzDateTimeStamp = LStrA_Zeile(2).Replace("Stand", "").Replace(" ", "") ' "Stand" entfernen
                            If DateTime.TryParse(LStr_ErsatzDateTimeStamp, LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False

                            LObj_Import_Kurs.Info = ""
                            LObj_Import_Kurs.TICKER = ""
                            LObj_Import_Kurs.ERSATZ1 = ""
                            LObj_Import_Kurs.ERSATZ2 = ""
                            LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                            LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                            LObj_Import_Kurs.PROVIDER = "Allianz"

                            If LBoo_Import_ok_Zeile = True Then

                                LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                LBoo_Import_ok1 = True ' wenigstens eine Kurszeile ist fehlerfrei
                            End If
                        Else
                            ' Spaltenzahl ist ungültig
                            LInt_ungueltigeZeilen += 1
                            ' Only the field count of the last rejected line is kept, and that is
                            ' the value the report receives.
                            LInt_Spaltenzahl = LStrA_Zeile.Length
                        End If
                    ElseIf LStr_InputLine.Split(Char.Parse(";")).Length = 8 Then
                        ' 4. Version aus dem Jahre 2022: 
                        'DWS Vermögensbildungsgesellschaft mbH;Stand 09.02.2022;DE0005760029;DWS Vermögensbildungsgesellschaft mbH;EUR;101.04
                        LStr_Stand = "Stand 09.02.2022"

                        Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))

                        If LStrA_Zeile.Length = 7 Or LStrA_Zeile.Length = 8 Then
                            LInt_Zeilen_Gesamt += 1

                            Dim LObj_Import_Kurs As New FIMANAktienKurs
                            LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                            LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(0)
                            LObj_Import_Kurs.WKN = ""
                            LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                            ' Same field positions as the 7-field layout: ISIN 1, currency 4,
                            ' close 6 and date 2.
                            LObj_Import_Kurs.Waehrung = LStrA_Zeile(4)

                            Dim LStr_Zahl As String
                            LStr_Zahl = PunktUmwandlung(LStrA_Zeile(6))
                            If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                            LObj_Import_Kurs.KursOpen = 0
                            LObj_Import_Kurs.KursHigh = 0
                            LObj_Import_Kurs.KursLow = 0
                            LObj_Import_Kurs.Umsatz = 0

                            LStr_ErsatzDateTimeStamp = LStrA_Zeile(2).Replace("Stand", "").Replace(" ", "") ' "Stand" entfernen
                            If DateTime.TryParse(LStr_ErsatzDateTimeStamp, LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False

                            LObj_Import_Kurs.Info = ""
                            LObj_Import_Kurs.TICKER = ""
                            LObj_Import_Kurs.ERSATZ1 = ""
                            LObj_Import_Kurs.ERSATZ2 = ""
                            LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                            LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                            LObj_Import_Kurs.PROVIDER = "Allianz"

                            If LBoo_Import_ok_Zeile = True Then

                                LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                LBoo_Import_ok1 = True ' wenigstens eine Kurszeile ist fehlerfrei
                            End If
                        Else
                            ' Spaltenzahl ist ungültig
                            LInt_ungueltigeZeilen += 1
                            LInt_Spaltenzahl = LStrA_Zeile.Length
                        End If
                    Else
                        ' Every line whose field count is not 12, 7 or 8 ends up here, including
                        ' header, blank and export-date lines, and it is not counted as invalid.
                        ' LStr_Stand is overwritten for each line, so the label sent to the report
                        ' names the layout of the last line only. A trailing blank line makes it
                        ' "keine Formaterkennung".
                        LStr_Stand = "keine Formaterkennung"
                    End If

                Loop

                Wait(1) ' Einlesefehler ausschliessen

                ' Passes the number of lines rejected for their field count, and the field count
                ' of the last of them. Lines of unrecognised layout are not part of this number.
                Spaltenzahl_stimmt_nicht_mehr(LInt_ungueltigeZeilen, 10, LInt_Spaltenzahl, "AllianzHomepage:" & LStr_Stand, LStr_File_Name, Protokoll)

                LBOo_Import_ok = True
                ' Counts lines that passed the field-count check, not rows that actually reached
                ' the table.
                Lint_Kurse = LInt_Zeilen_Gesamt

                ' 20. Anzeige
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                ' These layouts leave WKN empty and fill ISIN, so the ISIN command is used.
                Dim LStr_SQlCommand As String = FIMANAktienKurs.SQLCommandISIN

                ' Import, Merge und Protokoll in einem großen Subroutine
                Import_KurseDataTable(LStr_SQlCommand, LBOo_Import_ok, LInt_ImportFenster, Protokoll _
                                      , LDta_Import_Kurse, LvGitter_ImportListe, Lint_Kurse, LStr_File_Name _
                                      , LStr_Provider, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Allianz-Homepage_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try

        Catch ex As Exception
            LBOo_Import_ok = False
            Fehler.Anzeige("ERROR", "Import_Allianz_Einlesen3", ex, ex.Message, True, True, False)
        End Try

        Return LBoo_Import_ok1
    End Function


    ''' <summary>
    ''' Reads a file whose layout is fixed by LInt_Format (1 to 5). Any other value matches no Case:
    ''' only the first line is read, and an empty table is still handed to Import_KurseDataTable.
    ''' </summary>
    Sub Import_Allianz(LInt_Format As Integer _
                      , LStr_File_Name As String _
                      , LDat_letztes_ImportDatum As DateTime _
                      , Protokoll As FIMANProtokoll _
                      , LInt_ImportFenster As ImportFenster _
                      , LBoo_Kurse_ueberschreiben As Boolean _
                      , LvGitter_ImportListe As ListView _
                      , LBoo_UebernahmeInStammdaten As Boolean _
                      , LSQLServer As SQLDatenbank)

        Dim LStr_Merge As String
        Dim LInt_ungueltigeZeilen As Integer = 0
        Dim LInt_Spaltenzahl As Integer = 0

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einzeltitel Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON() ' Beginn für Sql-Servertransaction erstellen
        Dim LStr_Provider As String = "Allianz"

        ' 1. Anzeige
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Dim Lint_Kurse As Integer
        Dim LBOo_Import_ok As Boolean
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Merge = ";"
        Lint_Kurse = 0
        LBOo_Import_ok = False
        Try

            ' 10. Anzeige
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDta_Import_Kurse As DataTable
            LDta_Import_Kurse = FIMANAktienKurs.CreateImportTable(LStr_Provider)

            ' Einlesen der csv-Datei
            Dim reader As System.IO.StreamReader = Nothing
            Try
                reader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_InputLine As String = String.Empty
                Dim LInt_Zeilen_Gesamt As Integer
                Dim LStr_Kontrolle As String = ""

                ' The first line is read here, before the layout is chosen. Formats 1 and 2 parse
                ' this whole line as the date of every row, so if it is not a date string by
                ' itself, every row of those formats is rejected. Formats 3 to 5 take the date
                ' from a field, and for them this line is just skipped. On an empty file the loops
                ' never run.
                Dim LStr_ErsatzDateTimeStamp As String = reader.ReadLine

                ' Loop over each line in file
                Select Case LInt_Format

                    Case 1
                        ' 1. Version aus dem Jahre 2019: 
                        'Title;Symbol;ISIN-Code;WÃ¤hrung;BÃ¶rse;Last;Datum
                        'Uniglobal;YSGLB;AT0000827209;EUR;Basis;YieldIndex;3.644;2019-05-17

                        While Not reader.EndOfStream

                            Dim LBoo_Import_ok_Zeile = True
                            LStr_InputLine = reader.ReadLine().Replace("""", "")

                            If LStr_InputLine.IndexOf(";") < 0 Then

                            Else

                                Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))
                                ' Only lines with exactly ten fields are taken. Any other count is
                                ' tallied as invalid.
                                If LStrA_Zeile.Length = 10 Then
                                    LInt_Zeilen_Gesamt += 1

                                    Dim LObj_Import_Kurs As New FIMANAktienKurs
                                    LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                    LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(0)
                                    LObj_Import_Kurs.WKN = LStrA_Zeile(1)
                                    LObj_Import_Kurs.ISIN = LStrA_Zeile(2)
                                    LObj_Import_Kurs.Waehrung = LStrA_Zeile(3)
                                    LStr_Kontrolle = LStrA_Zeile(4) ' Börse
                                    Dim LStr_Zahl As String
                                    LStr_Zahl = PunktUmwandlung(LStrA_Zeile(5))
                                    If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                    LObj_Import_Kurs.KursOpen = 0
                                    LObj_Import_Kurs.KursHigh = 0
                                    LObj_Import_Kurs.KursLow = 0
                                    LObj_Import_Kurs.Umsatz = 0

                                    If DateTime.TryParse(LStr_ErsatzDateTimeStamp, LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False
                                    LObj_Import_Kurs.Info = ""
                                    LObj_Import_Kurs.TICKER = ""
                                    LObj_Import_Kurs.ERSATZ1 = ""
                                    LObj_Import_Kurs.ERSATZ2 = ""

                                    LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                    LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                    LObj_Import_Kurs.PROVIDER = "Allianz"

                                    If LBoo_Import_ok_Zeile = True Then
                                        LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                        LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    End If
                                Else
                                    ' Spaltenzahl ist ungültig
                                    LInt_ungueltigeZeilen += 1
                                    LInt_Spaltenzahl = LStrA_Zeile.Length
                                End If

                            End If
                        End While
                    Case 2
                        ' 2. Version aus dem Jahre 2020:
                        'Title;Symbol;ISIN-Code;WÃ¤hrung;Last;Datum
                        'Uniglobal;YSGLB;AT0000827209;EUR;3.644;2019-05-17

                        While Not reader.EndOfStream

                            Dim LBoo_Import_ok_Zeile = True
                            LStr_InputLine = reader.ReadLine().Replace("""", "")

                            If LStr_InputLine.IndexOf(";") < 0 Then

                            Else

                                Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))
                                ' Same ten-field rule as format 1, but ISIN, currency and close
                                ' sit one field earlier, and WKN is left empty.
                                If LStrA_Zeile.Length = 10 Then
                                    LInt_Zeilen_Gesamt += 1

                                    Dim LObj_Import_Kurs As New FIMANAktienKurs
                                    LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                    LObj_Import_Kurs.AKTIENFIRMA = LStrA_Zeile(0)
                                    LObj_Import_Kurs.WKN = ""
                                    LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                                    LObj_Import_Kurs.Waehrung = LStrA_Zeile(2)
                                    LStr_Kontrolle = LStrA_Zeile(3)
                                    Dim LStr_Zahl As String
                                    LStr_Zahl = PunktUmwandlung(LStrA_Zeile(4))
                                    If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                    LObj_Import_Kurs.KursOpen = 0
                                    LObj_Import_Kurs.KursHigh = 0
                                    LObj_Import_Kurs.KursLow = 0
                                    LObj_Import_Kurs.Umsatz = 0

                                    If DateTime.TryParse(LStr_ErsatzDateTimeStamp, LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False
                                    LObj_Import_Kurs.Info = ""
                                    LObj_Import_Kurs.TICKER = ""
                                    LObj_Import_Kurs.ERSATZ1 = ""
                                    LObj_Import_Kurs.ERSATZ2 = ""

                                    LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                    LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                    LObj_Import_Kurs.PROVIDER = "Allianz"

                                    If LBoo_Import_ok_Zeile = True Then
                                        LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                        LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    End If
                                Else
                                    ' Spaltenzahl ist ungültig
                                    LInt_ungueltigeZeilen += 1
                                    LInt_Spaltenzahl = LStrA_Zeile.Length
                                End If

                            End If
                        End While
                    Case 3
                        ' 3. Version aus dem Jahre 2020:
                        'Name;ISIN;WÃ¤hrung;Kurs neu;Datum des Kurses
                        'Uniglobal;AT0000827209;EUR;3.644;2019-05-17
                        While Not reader.EndOfStream

                            Dim LBoo_Import_ok_Zeile = True
                            LStr_InputLine = reader.ReadLine().Replace("""", "")

                            If LStr_InputLine.IndexOf(";") < 0 Then

                            Else

                                Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))
                                ' Lines with fewer than seven fields are tallied as invalid. All
                                ' others are counted as rows before any value is checked.
                                If LStrA_Zeile.Length < 7 Then
                                    ' Spaltenzahl ist ungültig
                                    LInt_ungueltigeZeilen += 1
                                    LInt_Spaltenzahl = LStrA_Zeile.Length
                                Else

                                    LInt_Zeilen_Gesamt += 1

                                    Dim LObj_Import_Kurs As New FIMANAktienKurs
                                    LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                    LObj_Import_Kurs.AKTIENFIRMA = HTML_Wandler(LStrA_Zeile(0)) ' Name
                                    LObj_Import_Kurs.WKN = ""
                                    LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                                    LObj_Import_Kurs.Waehrung = LStrA_Zeile(2)
                                    LStr_Kontrolle = LStrA_Zeile(3)
                                    Dim LStr_Zahl As String
                                    LStr_Zahl = PunktUmwandlung(LStrA_Zeile(4))
                                    If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                    LObj_Import_Kurs.KursOpen = 0
                                    LObj_Import_Kurs.KursHigh = 0
                                    LObj_Import_Kurs.KursLow = 0
                                    LObj_Import_Kurs.Umsatz = 0

                                    If DateTime.TryParse(LStrA_Zeile(6), LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False
                                    LObj_Import_Kurs.Info = ""
                                    LObj_Import_Kurs.TICKER = ""
                                    LObj_Import_Kurs.ERSATZ1 = ""
                                    LObj_Import_Kurs.ERSATZ2 = ""

                                    LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                    LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                    LObj_Import_Kurs.PROVIDER = "Allianz"

                                    If LBoo_Import_ok_Zeile = True Then
                                        LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                        LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    End If
                                End If
                            End If
                        End While

                    Case 4
                        ' 4. Version aus dem Jahre 2021: 

                        'DWS Vermögensbildungsgesellschaft mbH;Stand 09.02.2022;DE0005760029;DWS Vermögensbildungsgesellschaft mbH;EUR;101.04

                        While Not reader.EndOfStream

                            Dim LBoo_Import_ok_Zeile = True
                            LStr_InputLine = reader.ReadLine().Replace("""", "")

                            If LStr_InputLine.IndexOf(";") < 0 Then

                            Else

                                Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))
                                If LStrA_Zeile.Length < 6 Then
                                    ' Spaltenzahl ist ungültig
                                    LInt_ungueltigeZeilen += 1
                                    LInt_Spaltenzahl = LStrA_Zeile.Length
                                Else

                                    LInt_Zeilen_Gesamt += 1

                                    Dim LObj_Import_Kurs As New FIMANAktienKurs
                                    LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                    LObj_Import_Kurs.AKTIENFIRMA = HTML_Wandler(LStrA_Zeile(0)) ' Name
                                    LObj_Import_Kurs.WKN = ""
                                    LObj_Import_Kurs.ISIN = LStrA_Zeile(1)
                                    LObj_Import_Kurs.Waehrung = LStrA_Zeile(2)
                                    LStr_Kontrolle = LStrA_Zeile(3)
                                    Dim LStr_Zahl As String
                                    LStr_Zahl = PunktUmwandlung(LStrA_Zeile(4))
                                    If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                    LObj_Import_Kurs.KursOpen = 0
                                    LObj_Import_Kurs.KursHigh = 0
                                    LObj_Import_Kurs.KursLow = 0
                                    LObj_Import_Kurs.Umsatz = 0

                                    ' In this layout the date comes from field 5, so six fields
                                    ' give a complete row.
                                    If DateTime.TryParse(LStrA_Zeile(5), LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False
                                    LObj_Import_Kurs.Info = ""
                                    LObj_Import_Kurs.TICKER = ""
                                    LObj_Import_Kurs.ERSATZ1 = ""
                                    LObj_Import_Kurs.ERSATZ2 = ""

                                    LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                    LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                    LObj_Import_Kurs.PROVIDER = "Allianz"

                                    If LBoo_Import_ok_Zeile = True Then
                                        LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                        LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    End If
                                End If
                            End If
                        End While


                    Case 5
                        ' 5. Version aus dem Jahre 2021: 
                        'Uhrzeit;Fondsgesellschaft;ISIN;WÃ¤hrung;Preis;Preisdatum
                        '22:00;DWS Vermögensbildungsgesellschaft mbH;DE0005760029;EUR;101.04%;2021-11-24
                        While Not reader.EndOfStream

                            Dim LBoo_Import_ok_Zeile = True
                            LStr_InputLine = reader.ReadLine().Replace("""", "")

                            If LStr_InputLine.IndexOf(";") < 0 Then

                            Else

                                Dim LStrA_Zeile() As String = LStr_InputLine.Split(CChar(";"))
                                If LStrA_Zeile.Length < 7 Then
                                    ' Spaltenzahl ist ungültig
                                    LInt_ungueltigeZeilen += 1
                                    LInt_Spaltenzahl = LStrA_Zeile.Length
                                Else

                                    LInt_Zeilen_Gesamt += 1

                                    Dim LObj_Import_Kurs As New FIMANAktienKurs
                                    LObj_Import_Kurs.NR = CLng(LInt_Zeilen_Gesamt)

                                    ' Field 0 holds the 5-year performance and field 4 the issue
                                    ' price; neither is read. Name, ISIN, currency, close and date
                                    ' sit in fields 1, 2, 3, 5 and 6, so a row needs seven fields.
                                    LObj_Import_Kurs.AKTIENFIRMA = HTML_Wandler(LStrA_Zeile(1)) ' Name
                                    LObj_Import_Kurs.WKN = ""
                                    LObj_Import_Kurs.ISIN = LStrA_Zeile(2)
                                    LObj_Import_Kurs.Waehrung = LStrA_Zeile(3)
                                    Dim LStr_Zahl As String
                                    LStr_Zahl = PunktUmwandlung(LStrA_Zeile(5))
                                    If Double.TryParse(LStr_Zahl, LObj_Import_Kurs.KursClose) = False Then LBoo_Import_ok_Zeile = False

                                    LObj_Import_Kurs.KursOpen = 0
                                    LObj_Import_Kurs.KursHigh = 0
                                    LObj_Import_Kurs.KursLow = 0
                                    LObj_Import_Kurs.Umsatz = 0

                                    If DateTime.TryParse(LStrA_Zeile(6), LObj_Import_Kurs.KursDatum) = False Then LBoo_Import_ok_Zeile = False
                                    LObj_Import_Kurs.Info = ""
                                    LObj_Import_Kurs.TICKER = ""
                                    LObj_Import_Kurs.ERSATZ1 = ""
                                    LObj_Import_Kurs.ERSATZ2 = ""

                                    LObj_Import_Kurs.SPLITTINGFAKTOR = 1
                                    LObj_Import_Kurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LObj_Import_Kurs.Waehrung, Waehrung_Nr, WaehrungDB.Fimanwaehrung)
                                    LObj_Import_Kurs.PROVIDER = "Allianz"

                                    If LBoo_Import_ok_Zeile = True Then
                                        LObj_Import_Kurs.DATUM = LObj_Import_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LObj_Import_Kurs.KursDatum, LDat_letztes_ImportDatum)

                                        LDta_Import_Kurse = LObj_Import_Kurs.UebernahmeKurs(LDta_Import_Kurse)

                                    End If
                                End If
                            End If
                        End While


                End Select
                Wait(1) ' Einlesefehler ausschliessen

                ' The report gets a fixed label here, not the detected layout as in the per-line
                ' routine.
                Spaltenzahl_stimmt_nicht_mehr(LInt_ungueltigeZeilen, 10, LInt_Spaltenzahl, "Allianz", LStr_File_Name, Protokoll)

                LBOo_Import_ok = True
                ' Counts lines that passed the field-count check, whether or not their date and
                ' price parsed.
                Lint_Kurse = LInt_Zeilen_Gesamt

                ' This is applied once after all lines, to the date gathered from every accepted
                ' line. The other two routines pass the date on without this step.
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                ' 20. Anzeige
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQlCommand As String = FIMANAktienKurs.SQLCommandISIN

                ' Import, Merge und Protokoll in einem großen Subroutine
                Import_KurseDataTable(LStr_SQlCommand, LBOo_Import_ok, LInt_ImportFenster, Protokoll _
                                      , LDta_Import_Kurse, LvGitter_ImportListe, Lint_Kurse, LStr_File_Name _
                                      , LStr_Provider, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Allianz_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try

        Catch ex As Exception
            LBOo_Import_ok = False
            Fehler.Anzeige("ERROR", "Import_Allianz_Einlesen3", ex, ex.Message, True, True, False)
        End Try

    End Sub


End Module
