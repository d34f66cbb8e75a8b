Imports System.IO

Partial Module Internet_Kurs_Modul

#Region "KursDownload Boerse-Frankfurt.de, Finanzpartner.de, Finanznachrichten.de"

    ''' <summary>
    ''' Reads the provider's config file (first line the version marker, then blocks of "Name:",
    ''' "Link:" and "Ende:") from the Mandant's own files and hands each block with a link to
    ''' LSub_Seite. The day file yyyyMMdd.txt in LStr_Pfad starts with LStr_Kopfzeile; outside EOD
    ''' an existing day file is built anew. Returns the day file, "" when the config was not read.
    ''' </summary>
    Private Function KursDownload_Konfigliste(LStr_Anbieter As String, LStr_ConfigDatei As String, LStr_Version As String, LStr_Kopfzeile As String,
                                              LStr_Pfad As String, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll,
                                              LSub_Seite As Action(Of String, String, String)) As String
        Dim LStr_Ergebnis As String = ""
        If LStr_Pfad = "" Then LStr_Pfad = QualifyPath(GMandant.Boot_EigeneDateien)
        Dim LStr_Datei As String = QualifyPath(LStr_Pfad) & Format(Now, "yyyyMMdd") & ".txt"
        Dim LStr_Config As String = QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei

        Hauptprotokoll_anzeigen_Strich(True, "Kurslisten " & LStr_Anbieter, Protokoll)
        Hauptprotokoll_anzeigen("Download-" & LStr_Anbieter, Protokoll, "Aktualisierung der Kurse von " & LStr_Anbieter, AgentenSpeakIcons.SpeakIconMouseUp)

        If Not FileExist(LStr_Config) Then
            Hauptprotokoll_anzeigen("Download-" & LStr_Anbieter, Protokoll, "Die Config-Datei fehlt:" & LStr_ConfigDatei, AgentenSpeakIcons.SpeakIconExclamationPoint)
            Return ""
        End If
        If FileExist(LStr_Datei) And Not LBoo_EOD Then File.Delete(LStr_Datei)
        If FileExist(LStr_Datei) Then
            Hauptprotokoll_anzeigen("Download-" & LStr_Anbieter, Protokoll, "Die Export-Datei für den" & Format(Now, "yyyyMMdd") & ".txt ist bereits vorhanden", AgentenSpeakIcons.SpeakIconExclamationPoint)
            Return ""
        End If

        Try
            File.AppendAllText(LStr_Datei, LStr_Kopfzeile & Environment.NewLine)
            Dim LArr_Zeilen() As String = File.ReadAllLines(LStr_Config, System.Text.Encoding.Default)
            If LArr_Zeilen.Length > 0 AndAlso LArr_Zeilen(0) = LStr_Version Then
                Dim LStr_Name As String = "", LStr_Link As String = ""
                For LInt_Zeile As Integer = 1 To LArr_Zeilen.Length - 1
                    Dim LInt_Pos As Integer = InStr(LArr_Zeilen(LInt_Zeile), ":")
                    If LInt_Pos > 0 Then
                        Dim LStr_Parameter As String = Mid(LArr_Zeilen(LInt_Zeile), LInt_Pos + 1)
                        Select Case Strings.Left(LArr_Zeilen(LInt_Zeile), LInt_Pos)
                            Case "Name:"
                                LStr_Name = LStr_Parameter
                            Case "Link:"
                                LStr_Link = LStr_Parameter
                            Case "Ende:"
                                If LStr_Link <> "" Then LSub_Seite(LStr_Link, LStr_Name, LStr_Datei)
                                LStr_Name = ""
                                LStr_Link = ""
                        End Select
                    End If
                Next
            End If
            LStr_Ergebnis = LStr_Datei
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KursDownload_" & LStr_Anbieter, ex, ex.Message, True, True, False)
        End Try
        Return LStr_Ergebnis
    End Function

    ''' <summary>
    ''' Imports the day file at once when the INI switch LStr_Schalter (section Intraday) is set and
    ''' the run is EOD, and closes the log block of the provider.
    ''' </summary>
    Private Sub KursDownload_Import(LStr_Anbieter As String, LStr_Schalter As String, LStr_Datei As String, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll,
                                    LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean,
                                    LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        If LStr_Datei <> "" AndAlso LBoo_EOD AndAlso INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", LStr_Schalter, False, INIFile.ENUM_INIPROFIL.LOKAL_0) Then
            Automatik_Erkennung("", LStr_Datei, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        End If
        Hauptprotokoll_anzeigen("Download-" & LStr_Anbieter, Protokoll, LStr_Anbieter & ": Ende Download Liste", AgentenSpeakIcons.SpeakIconMouseUp)
    End Sub

    ''' <summary>Price lists of Boerse-Frankfurt.de (configBoerseFrankfurtDe.txt) into the day file of format BoerseFrankfurtDe2017.</summary>
    Public Function KursDownload_BoerseFrankfurt_de(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank, LStr_Pfad_Zwischenablage As String, LBoo_EOD As Boolean) As String
        Dim LStr_Datei As String = KursDownload_Konfigliste("Boerse-Frankfurt.de", "configBoerseFrankfurtDe.txt", "boerse-frankfurt.de-1", "BoerseFrankfurtDe2017",
                                                            LStr_Pfad_Zwischenablage, LBoo_EOD, Protokoll,
                                                            Sub(LStr_Link, LStr_Name, LStr_Ziel) BoerseFrankfurt_de_Liste_laden(Protokoll, LStr_Link, LStr_Name, LStr_Ziel))
        KursDownload_Import("Boerse-Frankfurt.de", "BoerseFrankfurtDe_Import", LStr_Datei, LBoo_EOD, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Return LStr_Datei
    End Function

    ''' <summary>Price lists of Finanzpartner.de (configFinanzpartnerDe.txt) into its download folder, format Finanzpartner2017; always an EOD run.</summary>
    Public Function KursDownload_Finanzpartner_de(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As String
        Dim LStr_Datei As String = KursDownload_Konfigliste("Finanzpartner.de", "configFinanzpartnerDe.txt", "finanzpartner.de-1", "Finanzpartner2017",
                                                            Datum_Wandler(Parameter_Intraday_FinanzpartnerDe_Pfad_laden()), True, Protokoll,
                                                            Sub(LStr_Link, LStr_Name, LStr_Ziel) Finanzpartner_de_Liste_laden(Protokoll, LInt_ImportFenster, LStr_Link, LStr_Name, LStr_Ziel))
        KursDownload_Import("Finanzpartner.de", "FinanzpartnerDe_Import", LStr_Datei, True, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Return LStr_Datei
    End Function

    ''' <summary>
    ''' Price lists of Finanznachrichten.de (configFinanznachrichtenDe.txt) into its download folder,
    ''' format FinanzNachrichtenDe2014; the page reader writes through a file number opened here.
    ''' </summary>
    Public Function KursDownload_Finanznachrichten_de(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As String
        Dim LStr_Datei As String = KursDownload_Konfigliste("Finanznachrichten.de", "configFinanznachrichtenDe.txt", "finanznachrichten.de-1", "FinanzNachrichtenDe2014",
                                                            Datum_Wandler(Parameter_Intraday_FinanznachrichtenDe_Pfad_laden()), True, Protokoll,
                                                            Sub(LStr_Link, LStr_Name, LStr_Ziel)
                                                                Dim LInt_DateiNr As Integer = FreeFile()
                                                                FileOpen(LInt_DateiNr, LStr_Ziel, OpenMode.Append)
                                                                Try
                                                                    Finanznachrichten_de_Liste_laden(Protokoll, LInt_ImportFenster, LStr_Link, LStr_Name, LInt_DateiNr)
                                                                Finally
                                                                    FileClose(LInt_DateiNr)
                                                                End Try
                                                            End Sub)
        KursDownload_Import("Finanznachrichten.de", "FinanznachrichtenDe_Import", LStr_Datei, True, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Return LStr_Datei
    End Function

#End Region

    ''' <summary>The first line of an import file without byte-order mark and surrounding blanks.</summary>
    Public Function Text_Pruefung(LStr_Zeile As String) As String
        If LStr_Zeile Is Nothing Then Return ""
        Return LStr_Zeile.Replace(ChrW(&HFEFF), "").Replace("ï»¿", "").Trim()
    End Function

    ''' <summary>
    ''' FIMAN_NEUANLAGE_ISIN_V1: lines ISIN;Datum;Name;Ticker;WKN;Aktienart;Segment;Kurs;Währung.
    ''' Prices go to the import table of provider "Pflege"; with LBoo_UebernahmeInStammdaten (and
    ''' Protokoll_Art Aktien, the import of the menu) securities whose ISIN is unknown are created.
    ''' </summary>
    Sub Import_FIMAN_ISIN(LStr_File_Name As String, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim LStr_Anbieter As String = "Pflege"
        Dim LInt_Gelesen As Integer = 0
        Dim LDat_ältestesImportDatum As Date
        GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten And Protokoll.Protokoll_Art = FIMANProtokoll.Art.Aktien
        OKON()
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LdataTable As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Anbieter)
            For Each LStr_Zeile As String In File.ReadAllLines(LStr_File_Name, System.Text.Encoding.Default)
                Dim LArr() As String = LStr_Zeile.Replace(ControlChars.Quote, "").Split(";"c)
                If LArr.Length <> 9 Then Continue For
                LInt_Gelesen += 1
                Dim LKurs As New FIMANAktienKurs
                LKurs.NR = LInt_Gelesen
                LKurs.ISIN = LArr(0)
                LKurs.AKTIENFIRMA = LArr(2)
                LKurs.TICKER = LArr(3)
                LKurs.WKN = LArr(4)
                LKurs.Waehrung = LArr(8)
                LKurs.SPLITTINGFAKTOR = 1
                LKurs.Info = "" : LKurs.ERSATZ1 = "" : LKurs.ERSATZ2 = ""
                LKurs.PROVIDER = LStr_Anbieter
                If Not Date.TryParse(LArr(1), LKurs.KursDatum) OrElse Not Double.TryParse(PunktUmwandlung(LArr(7)), LKurs.KursClose) Then Continue For
                LKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                LKurs.DATUM = LKurs.KursDatum.ToOADate
                LDat_ältestesImportDatum = ImportDatum_checken(LKurs.KursDatum, LDat_ältestesImportDatum)
                LdataTable = LKurs.UebernahmeKurs(LdataTable)
                Wertpapier_anlegenISIN(LKurs, LArr(6), Aktienart_Bestimmen(LArr(5)), Protokoll, LSQLServer)
            Next
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Import_KurseDataTable(FIMANAktienKurs.SQLCommandISIN, True, LInt_ImportFenster, Protokoll, LdataTable, LvGitter_ImportListe, LInt_Gelesen, LStr_File_Name, LStr_Anbieter, LDat_ältestesImportDatum, LSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_FIMAN_ISIN", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' With GBoo_Import_NeuAnlage ("Übernahme in Stammdaten"), creates the security of an imported
    ''' quote whose ISIN is not stored yet, in the quote's currency.
    ''' </summary>
    Public Sub Wertpapier_anlegenISIN(LKurs As FIMANAktienKurs, LStr_Segment As String, LInt_Aktienart As Integer, Protokoll As FIMANProtokoll, LSQLServer As SQLDatenbank)
        If GBoo_Import_NeuAnlage AndAlso Not New FIMANAktienName().ReadISIN(LKurs.ISIN, LSQLServer, GMandant) Then
            Dim LAktie As New FIMANAktienName
            LAktie.AKTIE = LKurs.AKTIENFIRMA
            LAktie.AKTIENART = LInt_Aktienart
            LAktie.ISIN = LKurs.ISIN
            LAktie.WKN = LKurs.WKN
            LAktie.TICKER = LKurs.TICKER
            LAktie.SEGMENT = LStr_Segment
            LAktie.WAEHRUNG = LKurs.Waehrung
            LAktie.SPLITTINGFAKTOR = 1
            AktienStamm_NeuAnlageISIN(LAktie, LKurs, LStr_Segment, LAktie.AKTIENART, Protokoll, LSQLServer)
        End If
    End Sub

    ''' <summary>
    ''' The currency of the stored security that LStr_Kennung (WKN, ISIN, ticker or name) names, in
    ''' which the price lookups of Depot, limits and charts look for its quotes. A security not
    ''' stored yet is created with the master data's default EUR (AktienStamm_pruefen).
    ''' </summary>
    Public Function Waehrung_Wertpapier(LStr_Kennung As String, LSQLServer As SQLDatenbank) As String
        Dim LAktie As FIMANAktienName = Aktienname_readSuchtext(LStr_Kennung, LSQLServer)
        If LAktie Is Nothing OrElse Helper.Trim(LAktie.WAEHRUNG) = "" Then Return "EUR"
        Return LAktie.WAEHRUNG
    End Function

    ''' <summary>
    ''' FIMAN_SEGMENTPFLEGE: lines ISIN;Segment[;Segment2[;Segment3]] set the market segments of the
    ''' stored security with that ISIN; unknown ISINs are logged.
    ''' </summary>
    Public Sub Import_Methode_FIMAN_SEGMENTPFLEGE(LStr_File_Name As String, LStr_Kennung As String, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster,
                                                 LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim LInt_Geaendert As Integer = 0
        Try
            For Each LStr_Zeile As String In File.ReadAllLines(LStr_File_Name, System.Text.Encoding.Default)
                Dim LArr() As String = LStr_Zeile.Replace(ControlChars.Quote, "").Split(";"c)
                If LArr.Length < 2 OrElse LArr(0).Trim = "" OrElse LArr(0) = "FIMAN_SEGMENTPFLEGE" Then Continue For
                Dim LAktie As New FIMANAktienName
                If LAktie.ReadISIN(LArr(0).Trim, LSQLServer, GMandant) Then
                    Dim LArr_Spalten() As String = {"SEGMENT", "SEGMENT2", "SEGMENT3"}
                    For LInt_Nr As Integer = 1 To Math.Min(LArr.Length - 1, 3)
                        LAktie.ChangeSpaltenname(LArr_Spalten(LInt_Nr - 1), Strings.Left(LArr(LInt_Nr).Trim, 50), LAktie.NR, LSQLServer, GMandant)
                    Next
                    LInt_Geaendert += 1
                Else
                    Hauptprotokoll_anzeigen("Segmentpflege", Protokoll, "Die ISIN " & LArr(0) & " ist nicht vorhanden.", AgentenSpeakIcons.Information)
                End If
            Next
            Hauptprotokoll_anzeigen("Segmentpflege", Protokoll, LInt_Geaendert.ToString & " Werte wurden gepflegt.", AgentenSpeakIcons.Information)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Methode_FIMAN_SEGMENTPFLEGE", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the appointment files of the FIMAN homepage (TerminePfad) from number
    ''' GStr_Internet_Termine_nächste_Datei on, one file after the other until one is missing.
    ''' Each line Datum;Uhrzeit;Text1;Text2 becomes an appointment; the next number is kept
    ''' as the last import "Termine".
    ''' </summary>
    Public Sub Termine_pflegen(LInt_ImportFenster As ImportFenster, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView, LSQLServer As SQLDatenbank)
        Try
            Dim LLon_Datei As Long = CLng(Val(GStr_Internet_Termine_nächste_Datei))
            If LLon_Datei <= 0 Then Exit Sub
            Do
                Dim LStr_Inhalt As String = Internet_Readfile(FIMANMandant.GHomepage.TerminePfad & LLon_Datei.ToString & ".txt", Protokoll)
                If Not Helper.DataInService(LStr_Inhalt) Then Exit Do
                For Each LStr_Zeile As String In LStr_Inhalt.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim LArr() As String = LStr_Zeile.Split(";"c)
                    Dim LTermin As New FIMANTermin
                    If LArr.Length >= 4 AndAlso Date.TryParse(LArr(0), LTermin.Termin_Datum) Then
                        Date.TryParse(LArr(1), LTermin.Termin_Uhrzeit)
                        LTermin.Termin_Text1 = Help.HTML_Wandler(LArr(2))
                        LTermin.Termin_Text2 = Help.HTML_Wandler(LArr(3))
                        LTermin.Erinnerungs_Datum = LTermin.Termin_Datum
                        LTermin.Erinnerungs_Uhrzeit = LTermin.Termin_Uhrzeit
                        LTermin.Add(LSQLServer, GMandant)
                    End If
                Next
                Hauptprotokoll_anzeigen("Download-Termine", Protokoll, "Termine " & LLon_Datei.ToString & " wurden eingelesen.", AgentenSpeakIcons.AgentIcon)
                LLon_Datei += 1
                GStr_Internet_Termine_nächste_Datei = LLon_Datei.ToString
                Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "Termine", GStr_Internet_Termine_nächste_Datei, False, LSQLServer, 0)
            Loop
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Termine_pflegen", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
