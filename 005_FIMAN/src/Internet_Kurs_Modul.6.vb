Imports System.IO
Imports System.DirectoryServices.ActiveDirectory
Imports System.Resources

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' The day on which an end-of-day run of KursDownload_Aktien_Boerse_de last built the day file.
    ''' </summary>
    Private MDat_AktienBoerseDe_EOD As Date

    Public Function KursDownload_Aktien_Boerse_de(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank, LStr_Pfad_Zwischenablage As String, LBoo_EOD As Boolean) As String
        KursDownload_Aktien_Boerse_de = ""

        '//Zwischenspeicher erstellen falls nicht vorhanden       
        If LStr_Pfad_Zwischenablage = "" Then
            ' With no buffer path given, the day file goes into the same folder that holds the
            ' config file.
            LStr_Pfad_Zwischenablage = QualifyPath(GMandant.Boot_EigeneDateien)
        End If

        Dim LStr_Datum As String = Format(Now, "dd.MM.yyyy")

        Dim LStr_Datei_Date As String = Format(Now, "yyyyMMdd") & ".txt"

        Dim LStr_ConfigDatei As String = "configAktienBoerseDE.txt"

        Hauptprotokoll_anzeigen_Strich(True, "Kurslisten Aktien.Boerse.de", Protokoll)
        Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Aktualisierung der Kurse von Aktien.Boerse.de", 2)

        If FileExist(QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei) = True Then
            ' An existing file for today is deleted and rebuilt, on an intraday run and on the
            ' first EOD run of the day, so that EOD run creates the file itself and can start the
            ' import. A later EOD run the same day keeps the file and only logs that it is there.
            If FileExist(QualifyPath(LStr_Pfad_Zwischenablage) & LStr_Datei_Date) And (LBoo_EOD = False Or MDat_AktienBoerseDe_EOD <> Today) Then
                '//Datei vorhanden --> löschen und neu erstellen
                File.Delete(QualifyPath(LStr_Pfad_Zwischenablage) & LStr_Datei_Date)
            End If
            If FileExist(QualifyPath(LStr_Pfad_Zwischenablage) & LStr_Datei_Date) = False Then
                '//Liste herunterladen
                If LBoo_EOD Then MDat_AktienBoerseDe_EOD = Today
                Try
                    Dim LStr_Datei As String = QualifyPath(LStr_Pfad_Zwischenablage) & LStr_Datei_Date
                    ' Writing the header here creates the day file before any download.
                    ' Aktien_Boerse_de_Liste_laden gets the path and appends its rows to it, so
                    ' the file exists even when no entry yields data.
                    File.AppendAllText(LStr_Datei, "Datum;Name;ISIN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Umsatz;Bid;Ask;Vortag;Zeit;Waehrung;Börse" & System.Environment.NewLine)

                    Dim LInt_DateiNr As Integer
                    Try

                        ' FreeFile returns an unused file number; the Finally block closes it
                        ' whatever happens in between.
                        LInt_DateiNr = FreeFile()
                        FileClose(LInt_DateiNr)
                        FileOpen(LInt_DateiNr, QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                        ' The config file stays locked for the whole read and is released by
                        ' FileClose in the Finally block, also after an error.
                        Lock(LInt_DateiNr)

                        Dim LStr_ZeileB As String = LineInput(LInt_DateiNr)

                        Dim LStr_ISIN As String = ""
                        Dim LStr_Link As String = ""

                        ' The first config line is a version marker compared by string order, not
                        ' equality, so "AKTIEN.BOERSE.DE-2" also passes. If it fails, no entries
                        ' are read, but the file still exists holding only the header from above.
                        If LStr_ZeileB >= "AKTIEN.BOERSE.DE-1" Then
                            While Not EOF(LInt_DateiNr)
                                Dim LStr_ZeileC As String = LineInput(LInt_DateiNr)

                                '//Bereich lesen
                                Dim LInt_Position As Integer = InStr(LStr_ZeileC, ":")
                                If LInt_Position > 0 Then
                                    Dim LStr_Bereich As String = Left(LStr_ZeileC, LInt_Position)
                                    Dim LStr_Parameter As String = Mid(LStr_ZeileC, LInt_Position + 1, Len(LStr_ZeileC) - LInt_Position)

                                    Select Case LStr_Bereich
                                        Case "Name:"
                                            LStr_ISIN = LStr_Parameter
                                        Case "Link:"
                                            LStr_Link = LStr_Parameter
                                        ' "Ende:" closes one block. A block without a Link is
                                        ' dropped. Name and Link are cleared for the next block,
                                        ' so every block must set both again.
                                        Case "Ende:"
                                            If LStr_Link <> "" Then
                                                Aktien_Boerse_de_Liste_laden(Protokoll, LInt_ImportFenster, LStr_Link, LStr_ISIN, LStr_Datum, LStr_Datei)
                                            End If
                                            LStr_ISIN = ""
                                            LStr_Link = ""
                                        Case "*"
                                        Case "BEM"
                                    End Select
                                End If
                            End While
                        End If

                        ' The path is returned only if reading the config raised no error. On any
                        ' exception the caller gets "".
                        KursDownload_Aktien_Boerse_de = LStr_Datei

                    Catch ex As Exception
                        Anzeige("ERROR", "KursDownload_Aktien_Boerse_de1", ex, ex.Message, True, True, False)
                    Finally
                        FileClose(LInt_DateiNr)
                    End Try
                Catch ex As Exception
                    Anzeige("ERROR", "KursDownload_Aktien_Boerse_de2", ex, ex.Message, True, True, False)
                Finally

                End Try

                '//Kurse gleich übertragen
                Dim LBoo_Automatisch As Boolean = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Import", False, 0)
                If LBoo_Automatisch = True Then
                    ' The automatic import runs only on an EOD run, and only when that run itself
                    ' created the file. An intraday run leaves the import to a later EOD call.
                    If LBoo_EOD = True Then
                        Automatik_Erkennung("", QualifyPath(LStr_Pfad_Zwischenablage) & LStr_Datei_Date, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                    End If

                End If

            Else
                Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Die Export-Datei für den" & LStr_Datei_Date & " ist bereits vorhanden", 3)
            End If
        Else
            Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Die Config-Datei fehlt:" & LStr_ConfigDatei, 1)
        End If
        Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Aktien-Boerse.de: Ende Download Liste", 2)
    End Function


    Public Sub KursDownload_ntv_de(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim Feiertage_AlterStil As New Helper.StringInt("01.01.,25.12., 26.12., 31.12.", 0)
        Dim LStr_Feiertage As Helper.StringInt = GetSetting_BoersenFeiertage(LSQLServer)    'Dien gilt für alle Feiertage: Ostern, Pfingsten, Mai, Himmelfahrt, Weihnachtsfeiertage etc.
        Dim LStr_Datum As String = Format(Now, "dd.MM.")

        '//Wenn heute ein Feiertag dann nicht suchen.
        If InStr(LStr_Feiertage.Text, LStr_Datum) = 0 Then
            Dim LStr_PfadN_TV As String = Datum_Wandler(Parameter_Intraday_NtvDe_Pfad_laden)

            '//Zwischenspeicher erstellen falls nicht vorhanden
            If LStr_PfadN_TV = "" Then
                LStr_PfadN_TV = QualifyPath(GMandant.Boot_EigeneDateien)
            End If

            ' From here on LStr_Datum holds the full date; the short "dd.MM." form was only for
            ' the holiday check.
            LStr_Datum = Format(Now, "dd.MM.yyyy")
            Dim LStr_Datei_Date As String = Format(Now, "yyyyMMdd") & ".txt"

            Dim LStr_ConfigDatei As String = "configNtvDe.txt"

            Hauptprotokoll_anzeigen_Strich(True, "Kurslisten n-tv.de", Protokoll)
            Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Aktualisierung der Kurse von n-tv.de", 2)

            If FileExist(QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei) = True Then
                ' An existing day file means this source was already fetched today. Nothing is
                ' downloaded and the automatic import is not started again.
                If FileExist(QualifyPath(LStr_PfadN_TV) & LStr_Datei_Date) = False Then

                    Try
                        Dim LStr_Kopfzeile As String = ""

                        Dim LInt_DateiNr As Integer
                        Try

                            LInt_DateiNr = FreeFile()
                            FileClose(LInt_DateiNr)
                            FileOpen(LInt_DateiNr, QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                            Lock(LInt_DateiNr)

                            Dim LStr_ZeileB As String = LineInput(LInt_DateiNr)

                            Dim LStr_ISIN As String = ""
                            Dim LStr_Link As String = ""
                            Dim LStr_Waehrung As String = ""

                            ' Version marker compared by string order. If it fails, no entries are
                            ' read and no file is written, since LStr_Kopfzeile stays empty.
                            If LStr_ZeileB >= "n-tv.de-1" Then
                                While Not EOF(LInt_DateiNr)
                                    Dim LStr_ZeileC As String = LineInput(LInt_DateiNr)

                                    '//Bereich lesen
                                    Dim LInt_Position As Integer = InStr(LStr_ZeileC, ":")
                                    If LInt_Position > 0 Then
                                        Dim LStr_Bereich As String = Left(LStr_ZeileC, LInt_Position)
                                        Dim LStr_Parameter As String = Mid(LStr_ZeileC, LInt_Position + 1, Len(LStr_ZeileC) - LInt_Position)

                                        Select Case LStr_Bereich
                                            Case "Name:"
                                                LStr_ISIN = LStr_Parameter
                                            Case "Link:"
                                                LStr_Link = LStr_Parameter
                                            Case "Waehrung:"
                                                LStr_Waehrung = LStr_Parameter
                                            Case "Ende:"
                                                If LStr_Link <> "" Then
                                                    ' The returned rows are collected in memory and
                                                    ' written only after the whole config has been read.
                                                    LStr_Kopfzeile &= NTV_de_Liste_laden(Protokoll, LInt_ImportFenster, LStr_Link, LStr_ISIN, LStr_Waehrung)
                                                End If
                                                ' Only Name and Link are reset here. The currency
                                                ' carries over to the next block unless that block
                                                ' sets its own.
                                                LStr_ISIN = ""
                                                LStr_Link = ""
                                            Case "*"
                                            Case "BEM"
                                        End Select
                                    End If
                                End While
                            End If

                            ' The file is written only if at least one entry returned data.
                            ' Otherwise no file exists and a later run the same day will try
                            ' again.
                            If LStr_Kopfzeile <> "" Then
                                Dim LStr_DateinameKursTest As String = QualifyPath(LStr_PfadN_TV) & LStr_Datei_Date
                                ' Line order matters to the importer. The format marker comes
                                ' first, then the column header, then "*NEUANLAGE*", then the
                                ' collected rows.
                                Call File.AppendAllText(LStr_DateinameKursTest, "n-tv.de2022" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, "Name;Kurs;%;Absolut;Zeit;Handelsvolumen;ISIN;" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, "*NEUANLAGE*" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, LStr_Kopfzeile)
                                Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Die Datei für n-tv.de wurde erstellt.", 2)
                            Else
                                Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Es wurde keine Datei für n-tv.de erstellt.", 1)
                            End If

                        Catch ex As Exception
                            Anzeige("ERROR", "KursDownload_n-tv.de1", ex, ex.Message, True, True, False)
                        Finally
                            FileClose(LInt_DateiNr)
                        End Try
                    Catch ex As Exception
                        Anzeige("ERROR", "KursDownload_n-tv.de2", ex, ex.Message, True, True, False)
                    Finally

                    End Try


                    '//Kurse gleich übertragen
                    Dim LBoo_Automatisch As Boolean = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "n-tv.de_Import", False, 0)
                    If LBoo_Automatisch = True Then
                        Automatik_Erkennung("", QualifyPath(LStr_PfadN_TV) & LStr_Datei_Date, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Die Export-Datei für den" & LStr_Datei_Date & " ist bereits vorhanden", 2)
                End If
            Else
                Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Die Config-Datei fehlt:" & LStr_ConfigDatei, 1)
            End If
            Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "n-tv.de: Ende Download Liste", 2)
        Else
            Hauptprotokoll_anzeigen("Download-n-tv.de", Protokoll, "Internet-Direkt-Update:An den Feiertagen Neujahr, Weihnachten und Silvester, wird kein Export durchgeführt: " & Format(Now, "yyyyMMdd"), 2)
        End If
    End Sub


    Public Sub KursDownload_Msci_Com(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim Feiertage_AlterStil As New Helper.StringInt("01.01.,25.12., 26.12., 31.12.", 0)
        Dim LStr_Feiertage As Helper.StringInt = GetSetting_BoersenFeiertage(LSQLServer)    'Dien gilt für alle Feiertage: Ostern, Pfingsten, Mai, Himmelfahrt, Weihnachtsfeiertage etc.
        Dim LStr_Datum As String = Format(Now, "dd.MM.")

        '//Wenn heute ein Feiertag dann nicht suchen.
        If InStr(LStr_Feiertage.Text, LStr_Datum) = 0 Then
            Dim LStr_PfadNeu As String = Datum_Wandler(Parameter_Intraday_MsciCom_Pfad_laden)

            '//Zwischenspeicher erstellen falls nicht vorhanden
            If LStr_PfadNeu = "" Then
                LStr_PfadNeu = QualifyPath(GMandant.Boot_EigeneDateien)
            End If

            LStr_Datum = Format(Now, "dd.MM.yyyy")
            ' The file name is shifted back by GInt_TageZurueck_MsciCom days. With 1, a run on the
            ' 15th writes and checks the file named for the 14th. The holiday check above still
            ' uses today's date.
            Dim LStr_Datei_Date As String = Format(Now.AddDays(-FIMANParameter.GInt_TageZurueck_MsciCom), "yyyyMMdd") & ".txt"

            Dim LStr_ConfigDatei As String = "configMSCICom.txt"
            Hauptprotokoll_anzeigen_Strich(True, "Kurslisten Msci.com", Protokoll)
            Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Aktualisierung der Kurse von MSCI.com", 2)


            If FileExist(QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei) = True Then
                If FileExist(QualifyPath(LStr_PfadNeu) & LStr_Datei_Date) = False Then

                    Try
                        Dim LStr_Kopfzeile As String = ""

                        Dim LInt_DateiNr As Integer
                        Try

                            LInt_DateiNr = FreeFile()
                            FileClose(LInt_DateiNr)
                            FileOpen(LInt_DateiNr, QualifyPath(GMandant.Boot_EigeneDateien) & LStr_ConfigDatei, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                            Lock(LInt_DateiNr)

                            Dim LStr_ZeileB As String = LineInput(LInt_DateiNr)

                            Dim LStr_ISIN As String = ""
                            Dim LStr_Link As String = ""
                            Dim LStr_Waehrung As String = ""

                            ' Version marker compared by string order. If it fails, no entries are
                            ' read and no file is written.
                            If LStr_ZeileB >= "MSCI.COM-1" Then
                                While Not EOF(LInt_DateiNr)
                                    Dim LStr_ZeileC As String = LineInput(LInt_DateiNr)

                                    '//Bereich lesen
                                    Dim LInt_Position As Integer = InStr(LStr_ZeileC, ":")
                                    If LInt_Position > 0 Then
                                        Dim LStr_Bereich As String = Left(LStr_ZeileC, LInt_Position)
                                        Dim LStr_Parameter As String = Mid(LStr_ZeileC, LInt_Position + 1, Len(LStr_ZeileC) - LInt_Position)

                                        Select Case LStr_Bereich
                                            Case "Name:"
                                                LStr_ISIN = LStr_Parameter
                                            Case "Link:"
                                                LStr_Link = LStr_Parameter
                                            Case "Waehrung:"
                                                LStr_Waehrung = LStr_Parameter
                                            Case "Ende:"
                                                If LStr_Link <> "" Then
                                                    LStr_Kopfzeile &= Msci_com_Liste_laden(Protokoll, LInt_ImportFenster, LStr_Link, LStr_ISIN, LStr_Waehrung)
                                                End If
                                                LStr_ISIN = ""
                                                LStr_Link = ""
                                            Case "*"
                                            Case "BEM"
                                        End Select
                                    End If
                                End While
                            End If

                            If LStr_Kopfzeile <> "" Then
                                Dim LStr_DateinameKursTest As String = QualifyPath(LStr_PfadNeu) & LStr_Datei_Date
                                ' Same layout as the n-tv file: format marker, column header,
                                ' "*NEUANLAGE*", then the rows from Msci_com_Liste_laden.
                                Call File.AppendAllText(LStr_DateinameKursTest, "MSCI2017" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, "MSCI Index;Index Code;Last;Day;MTD;3MTD;YTD;1 Yr;3 Yr;5 Yr;10 Yr;Waehrung;Stand" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, "*NEUANLAGE*" & System.Environment.NewLine)
                                Call File.AppendAllText(LStr_DateinameKursTest, LStr_Kopfzeile)
                                Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Die Datei für MSCI.com wurde erstellt.", 2)
                            Else
                                Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Es wurde keine Datei für MSCI.com erstellt.", 1)
                            End If

                        Catch ex As Exception
                            Anzeige("ERROR", "KursDownload_Msci_Com1", ex, ex.Message, True, True, False)
                        Finally
                            FileClose(LInt_DateiNr)
                        End Try
                    Catch ex As Exception
                        Anzeige("ERROR", "KursDownload_Msci_Com2", ex, ex.Message, True, True, False)
                    Finally

                    End Try


                    '//Kurse gleich übertragen
                    Dim LBoo_Automatisch As Boolean = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Import", False, 0)
                    If LBoo_Automatisch = True Then
                        Automatik_Erkennung("", QualifyPath(LStr_PfadNeu) & LStr_Datei_Date, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Die Export-Datei für den" & LStr_Datei_Date & " ist bereits vorhanden", 2)
                End If
            Else
                Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Die Config-Datei fehlt:" & LStr_ConfigDatei, 1)
            End If
            Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "MSCI.com: Ende Download Liste", 2)
        Else
            Hauptprotokoll_anzeigen("Download-MSCI.com", Protokoll, "Internet-Direkt-Update:An den Feiertagen Neujahr, Weihnachten und Silvester, wird kein Export durchgeführt: " & Format(Now, "yyyyMMdd"), 2)
        End If
    End Sub

End Module
