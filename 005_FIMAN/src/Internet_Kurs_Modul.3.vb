Option Strict Off
Option Explicit On

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Picks the import routine for a price file by matching LStr_Text against each entry's
    ''' Erkennungstext and returns that routine's result. The loop does not stop at the first match.
    ''' If several entries carry the same text, each of their routines runs and only the last result
    ''' is returned. Returns False when nothing matches or the list is missing or empty.
    ''' </summary>
    Private Function Automatik_Erkennungsliste_Pruefung(LStr_DateiName As String, LDat_Datum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster,
                                                        LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean,
                                                        LSQLServer As SQLDatenbank, LStr_Text As String) As Boolean


        Dim LInt_Formatkennung As Integer

        ' Stays False unless a matching entry's routine reports success. An entry whose
        ' FormatRoutine has no Case below leaves it unchanged.
        Dim LBoo_Kursimport As Boolean = False

        'Anhand der Automatik-Liste soll geprüft werden, ob das Format erkannt wird !
        If Not IsNothing(AktienFormatErkennungsListe) Then
            If AktienFormatErkennungsListe.Count > 0 Then

                For Each FAtem As FIMANAktienFormatErkennung In AktienFormatErkennungsListe
                    ' Whole-string comparison, so a text with extra blanks or a different prefix
                    ' does not match.
                    If LStr_Text = FAtem.Erkennungstext Then

                        ' The recognition is logged before the routine name is checked, so this
                        ' line also appears for entries that end in Case Else and import nothing.
                        Hauptprotokoll_anzeigen("Erkennung:" & FAtem.Anbieter, Protokoll, (FAtem.Anbieter & "erkannt:" & FAtem.Zusatzinfo & " " & LStr_DateiName), 2)

                        ' Dispatch is by the routine name stored in the entry, so the names in the
                        ' recognition list must be spelled exactly like these Case strings.
                        Select Case FAtem.FormatRoutine
                            Case "Import_Bundesanzeiger"

                                LBoo_Kursimport = Import_Bundesanzeiger(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                        LBoo_UebernahmeInStammdaten, LSQLServer)
                            Case "Import_Deka_CSV2013_12"

                                LBoo_Kursimport = Import_Deka_CSV2013_12(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_DWS_CSV"
                                LBoo_Kursimport = Import_DWS_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                     LBoo_UebernahmeInStammdaten, LSQLServer)


                            Case "Import_Fidelity"
                                ' LDat_Datum is reset to the default Date (01.01.0001) before the
                                ' call, so this routine never gets the caller's date. The
                                ' parameter is a ByVal copy, so the reset also applies to any
                                ' later matching entry in this loop, but not to the caller.
                                LDat_Datum = New Date

                                ' Only the Fidelity import takes the entry's Formatkennung,
                                ' converted from the stored text to an integer.
                                LInt_Formatkennung = ConvertToInteger(FAtem.Formatkennung)
                                LBoo_Kursimport = Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                          LBoo_UebernahmeInStammdaten, LInt_Formatkennung, LSQLServer)

                            Case "Import_UnionISIN"
                                LBoo_Kursimport = Import_UnionISIN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                       LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_Invesco" 'Datei enthält den Kurs und das falsche Datum...

                                ' The date comes from the file name. The 12-character tail is read
                                ' as yyyyMMdd followed by four more characters, e.g.
                                ' "20240118.csv".
                                Dim LStr_Dateiende As String = RightS(LStr_DateiName, 12)
                                ' Rearranged to dd.MM.yyyy, so "20240118.csv" gives "18.01.2024".
                                ' If the tail has fewer than eight characters, Substring throws
                                ' ArgumentOutOfRangeException, and nothing in this function
                                ' catches it.
                                Dim LStr_Datum As String = LStr_Dateiende.Substring(6, 2) & "." & LStr_Dateiende.Substring(4, 2) & "." & LStr_Dateiende.Substring(0, 4)

                                LDat_Datum = ConvertToDate(LStr_Datum)
                                LBoo_Kursimport = Import_Invesco(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)
                            Case "Import_Lyxor"
                                Dim LInt_Index As Integer
                                ' Import_Lyxor gets no date and returns an Integer, not a Boolean.
                                LInt_Index = Import_Lyxor(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                          LBoo_UebernahmeInStammdaten, LSQLServer)
                                ' Only a value above zero counts as a successful import. Zero or a
                                ' negative value counts as failure.
                                If LInt_Index > 0 Then
                                    LBoo_Kursimport = True
                                Else
                                    LBoo_Kursimport = False
                                End If

                            Case "Import_Wisdomtree"
                                ' Like Lyxor and AllianzHomepage, this import gets no date
                                ' argument.
                                LBoo_Kursimport = Import_Wisdomtree(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)
                            Case "Import_Vanguard"

                                LBoo_Kursimport = Import_Vanguard(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                  LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_UBS"
                                LBoo_Kursimport = Import_UBS(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                          LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_MorganStanley"
                                'MorganStanley_Py_File_ISIN_US6174468394_20230822.csv
                                LBoo_Kursimport = Import_MorganStanley(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                     LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_AllianzHomepage"
                                LBoo_Kursimport = Import_AllianzHomepage(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                        LBoo_UebernahmeInStammdaten, LSQLServer)


                            Case "Import_Pimco"
                                'IE00BH04GL39-Pimco2024_01_18.csv
                                LBoo_Kursimport = Import_Pimco(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                           LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_FinanzNachrichtenDe"
                                LBoo_Kursimport = Import_FinanzNachrichtenDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                            LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_Superfund"
                                LBoo_Kursimport = Import_Superfund(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                            LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_Aktien_BoerseDe2"
                                ' From here on every case resets LDat_Datum to the default Date
                                ' before the call. Bundesanzeiger, Deka, DWS, UnionISIN, Vanguard,
                                ' UBS, MorganStanley, Pimco, FinanzNachrichtenDe and Superfund get
                                ' the date as it stands. That is the caller's date unless an
                                ' earlier match in this loop already reset it.
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_Aktien_BoerseDe2(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                          LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_Blackrock"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_iShares"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_iShares2024_01"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_iShares2024_01(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_FinanzpartnerDe"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_FinanzpartnerDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_MsciCom"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_MsciCom(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_BoerseFrankfurtDe2017"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_BoerseFrankfurtDe2017(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_BoerseFrankfurtDe2022"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_BoerseFrankfurtDe2022(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_Leeway"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_Leeway(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_ArivaDe_Indexes"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_ArivaDe_Indexes(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                         LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_OnvistaDe"
                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_OnvistaDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                                      LBoo_UebernahmeInStammdaten, LSQLServer)

                            Case "Import_AmundiETF"

                                LDat_Datum = New Date
                                LBoo_Kursimport = Import_AmundiETF(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, _
                                                                   LSQLServer)

                            ' An unhandled routine name imports nothing, and only the recognition
                            ' line above is logged for it.
                            Case Else

                        End Select


                    End If
                Next
            Else
                ' A list that exists but is empty logs the same hint as a missing one. The
                ' function then returns False.
                Hauptprotokoll_anzeigen("Automatik-Erkennungsliste", Protokoll, "Es gibt keine Automatik-Erkennungsliste. Wurde diese korrekt geladen ?", 2)
            End If
        Else
            Hauptprotokoll_anzeigen("Automatik-Erkennungsliste", Protokoll, "Es gibt keine Automatik-Erkennungsliste. Wurde diese korrekt geladen ?", 2)
        End If
        Return LBoo_Kursimport
    End Function

    'Intraday automatisch runterladen... : ->FinanzenNet(Ariva gibts längst nicht mehr!), Onvista

    Public Sub Download_Kurslisten_von_Onvista_de(LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, Protokoll As FIMANProtokoll,
                                                  LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank,
                                                  BtnAbbrechen As Button, Progressbar As Help.Progressbar_OnVista)

        'Onvista_de:

        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(37) = True Then

            ' Runs the Onvista intraday download once today's download time has been reached and
            ' the current weekday is enabled in the INI. Only this provider gets the cancel button
            ' and progress bar. A set GBoo_Berechnungs_Abbruch, or GEnu_Demo of 2 or more, leaves
            ' the sub without any log entry.
            If GBoo_Berechnungs_Abbruch = True Then Exit Sub

            If GEnu_Demo < 2 Then

                ' Any exception is passed to Fehler.Anzeige. The separator line at the end of the
                ' Try is then not written.
                Try
                    Dim LStr_Abrufzeit As String = ""
                    Dim BoersenZeit As FIMANBoersenoeffnungszeit
                    ' Each provider has its own close-time parameter, from which the download time
                    ' is derived.
                    BoersenZeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe)
                    If IsNothing(BoersenZeit) = False Then
                        LStr_Abrufzeit = BoersenZeit.Downloadzeit
                    End If

                    ' Below, only the time of day is compared. TimeValue drops the date and
                    ' ToShortTimeString drops the seconds, so the download is allowed from the
                    ' minute of LStr_Abrufzeit until midnight.
                    If String.IsNullOrEmpty(LStr_Abrufzeit) = False Then
                        'Wenn es nach Börsenschluss ist (21.17 oder 23.17) dann kann der Download beginnen:

                        If Microsoft.VisualBasic.TimeValue(Now.ToShortTimeString) >= Microsoft.VisualBasic.TimeValue(LStr_Abrufzeit) Then

                            ' - Automatischer Download der Intraday-Kurse von Onvista_de
                            Dim LBoo_Download_Wochentag As Boolean
                            ' Weekday(Now, vbSunday) gives 1 for Sunday through 7 for Saturday, so
                            ' on a Monday the key is "OnvistaDe_Update_Wochentag2". Trim removes
                            ' the leading blank that Str puts before positive numbers. The section
                            ' is prefixed with INI_Mandanten_Namen(), so each of those names has
                            ' its own weekday set.
                            LBoo_Download_Wochentag = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & Trim(Str(Weekday(Now, vbSunday))), True, 0)

                            If LBoo_Download_Wochentag = True Then

                                Dim LStr_Pfad As String = Datum_Wandler(Parameter_Intraday_OnvistaDe_Pfad_laden())

                                Dim Boo_Download_Bericht As Boolean = True

                                KursDownload_Onvista_de(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer,
                                                    LStr_Pfad, Boo_Download_Bericht, BtnAbbrechen, Progressbar)

                            Else
                                ' Logged when the current weekday is not enabled for this
                                ' provider.
                                Hauptprotokoll_anzeigen("DownloadKurslistenOnvista", Protokoll, "Onvista.de:  Heute ist keine Kursaktualisierung: " & LStr_Abrufzeit, 2)

                            End If
                        Else    'Es ist zu früh
                            Hauptprotokoll_anzeigen("DownloadKurslistenOnvista", Protokoll, "Onvista.de:  Es ist zu früh für die Kursaktualisierung: " & LStr_Abrufzeit, 2)
                        End If

                    Else

                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden ()", 1)

                    End If
                    Hauptprotokoll_anzeigen_Strich(False, "Kurslisten von Onvista", Protokoll)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_Onvista_de", ex, ex.Message, True, True, False)
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the Onvista download, but without a cancel button or progress bar. It uses its
    ''' own close-time parameter, INI keys and path.
    ''' </summary>
    Public Sub Download_Kurslisten_von_Finanzen_net(LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, Protokoll As FIMANProtokoll,
                                                    LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)

        'Finanzen.net:
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(39) = True Then

            If GBoo_Berechnungs_Abbruch = True Then Exit Sub

            If GEnu_Demo < 2 Then

                Try
                    Dim LStr_Abrufzeit As String = ""
                    Dim BoersenZeit As FIMANBoersenoeffnungszeit
                    BoersenZeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet)
                    If IsNothing(BoersenZeit) = False Then
                        LStr_Abrufzeit = BoersenZeit.Downloadzeit
                    End If

                    If String.IsNullOrEmpty(LStr_Abrufzeit) = False Then
                        'Wenn es nach Börsenschluss ist (21.17 oder 23.17) dann kann der Download beginnen:

                        If Microsoft.VisualBasic.TimeValue(Now.ToShortTimeString) >= Microsoft.VisualBasic.TimeValue(LStr_Abrufzeit) Then

                            Dim LBoo_Download_Wochentag As Boolean
                            ' Keys run from FinanzenNet_Update_Wochentag1 (Sunday) to
                            ' FinanzenNet_Update_Wochentag7 (Saturday).
                            LBoo_Download_Wochentag = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & Trim(Str(Weekday(Now, vbSunday))), True, 0)

                            If LBoo_Download_Wochentag = True Then

                                Dim LStr_Pfad As String = Datum_Wandler(Parameter_Intraday_FinanzenNet_Pfad_laden())

                                Dim Boo_Download_Bericht As Boolean = True

                                KursDownload_Finanzen_net(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer,
                                                    LStr_Pfad, Boo_Download_Bericht)

                            Else
                                Hauptprotokoll_anzeigen("DownloadKurslistenFinanzenNet", Protokoll, "Finanzen.net:  Heute ist keine Kursaktualisierung: " & LStr_Abrufzeit, 2)

                            End If
                        Else    'Es ist zu früh
                            Hauptprotokoll_anzeigen("DownloadKurslistenFinanzenNet", Protokoll, "Finanzen.net:  Es ist zu früh für die Kursaktualisierung: " & LStr_Abrufzeit, 2)
                        End If

                    Else

                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Finanzen.et)", 1)

                    End If
                    Hauptprotokoll_anzeigen_Strich(False, "Kurslisten von Finanzen.net", Protokoll)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_Finanzen_net", ex, ex.Message, True, True, False)
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the Finanzen.net download for the Ariva.de index lists, with its own close-time
    ''' parameter, INI keys and path.
    ''' </summary>
    Public Sub Download_Kurslisten_von_Ariva_de_Indexe(LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, Protokoll As FIMANProtokoll,
                                                    LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)

        'Ariva.de_Indexe
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(36) = True Then

            If GBoo_Berechnungs_Abbruch = True Then Exit Sub

            If GEnu_Demo < 2 Then
                Try
                    Dim LStr_Abrufzeit As String = ""
                    Dim BoersenZeit As FIMANBoersenoeffnungszeit
                    BoersenZeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes)
                    If IsNothing(BoersenZeit) = False Then
                        LStr_Abrufzeit = BoersenZeit.Downloadzeit
                    End If

                    If String.IsNullOrEmpty(LStr_Abrufzeit) = False Then
                        'Wenn es nach Börsenschluss ist (21.17 oder 23.17) dann kann der Download beginnen:

                        If Microsoft.VisualBasic.TimeValue(Now.ToShortTimeString) >= Microsoft.VisualBasic.TimeValue(LStr_Abrufzeit) Then

                            Dim LBoo_Download_Wochentag As Boolean
                            ' Keys run from ArivaDe_Indexe_Update_Wochentag1 (Sunday) to
                            ' ArivaDe_Indexe_Update_Wochentag7 (Saturday).
                            LBoo_Download_Wochentag = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexe_Update_Wochentag" & Trim(Str(Weekday(Now, vbSunday))), True, 0)

                            If LBoo_Download_Wochentag = True Then

                                Dim LStr_Pfad As String = Datum_Wandler(Parameter_Intraday_ArivaDe_Indexes_Pfad_laden())

                                Dim Boo_Download_Bericht As Boolean = True

                                KursDownload_Ariva_de_Indexes(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer,
                                                        LStr_Pfad, Boo_Download_Bericht)


                            Else
                                Hauptprotokoll_anzeigen("DownloadKurslistenAriva", Protokoll, "Ariva.de:  Heute ist keine Kursaktualisierung: " & LStr_Abrufzeit, 2)

                            End If
                        Else    'Es ist zu früh
                            Hauptprotokoll_anzeigen("DownloadKurslistenAriva", Protokoll, "Ariva.de:  Es ist zu früh für die Kursaktualisierung: " & LStr_Abrufzeit, 2)
                        End If

                    Else

                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Ariva.de)", 1)

                    End If

                    Hauptprotokoll_anzeigen_Strich(False, "Kurslisten von Finanzen.net", Protokoll)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_Ariva_de_Indexe", ex, ex.Message, True, True, False)
                End Try

            End If
        End If

    End Sub

End Module
