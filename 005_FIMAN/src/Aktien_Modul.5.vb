Partial Module Aktien_Modul

    'TABELE Aktien_Name
    'TABELE AktienKGV

    'TABELE AktienInternetNews

    Public Function AktienStamm_pruefen(ByVal AktienName As FIMANAktienName) As FIMANAktienName
        Try

            If AktienName.NAME2 = "" Then
            End If
            ' NAME2 is always rebuilt from the first 20 characters of AKTIE, so any NAME2 passed
            ' in is discarded.
            AktienName.NAME2 = LeftS(AktienName.AKTIE, 20)
            AktienName.AKTIE = LeftS(AktienName.AKTIE, 250)

            AktienName.LOGO = LeftS(AktienName.LOGO, 200000)

            If Trim(AktienName.INFO) = "" Then
            End If
            If Trim(AktienName.WWW) = "" Then
            End If
            AktienName.WWW = LeftS(AktienName.WWW, 255)

            If Trim(AktienName.WKN) = "" Then
            End If
            AktienName.WKN = LeftS(AktienName.WKN, 20)

            If Trim(AktienName.ISIN) = "" Then
            End If
            AktienName.ISIN = LeftS(AktienName.ISIN, 30)

            If Trim(AktienName.TICKER) = "" Then
            End If
            AktienName.TICKER = LeftS(AktienName.TICKER, 20)

            If Trim(AktienName.TICKER2) = "" Then
            End If
            AktienName.TICKER2 = LeftS(AktienName.TICKER2, 20)

            If Trim(AktienName.SUCHNAME) = "" Then
            End If
            AktienName.SUCHNAME = LeftS(AktienName.SUCHNAME, 20)

            ' Defaults are filled before truncation, so the default values are also capped.
            If Trim(AktienName.WAEHRUNG) = "" Then
                AktienName.WAEHRUNG = "EUR"
            End If
            AktienName.WAEHRUNG = LeftS(AktienName.WAEHRUNG, 3)
            If Trim(AktienName.SEGMENT) = "" Then
                AktienName.SEGMENT = Segment_Standard()
            End If
            AktienName.SEGMENT = LeftS(AktienName.SEGMENT, 20)

            If Trim(AktienName.SEGMENT2) = "" Then
                AktienName.SEGMENT2 = Segment_Standard()
            End If
            AktienName.SEGMENT2 = LeftS(AktienName.SEGMENT2, 20)

            If Trim(AktienName.SEGMENT3) = "" Then
                AktienName.SEGMENT3 = Segment_Standard()
            End If
            AktienName.SEGMENT3 = LeftS(AktienName.SEGMENT3, 20)

            If Trim(AktienName.BRANCHE) = "" Then
            End If
            AktienName.BRANCHE = LeftS(AktienName.BRANCHE, 20)

            If Trim(AktienName.DIVIDENDE) = "" Then
            End If
            If Trim(AktienName.ZUSCHL_KAUF) = "" Then
            End If
            If Trim(AktienName.ZUSCHL_VERW) = "" Then
            End If
            If Trim(AktienName.UMSATZTEXT) = "" Then
            End If
            AktienName.UMSATZTEXT = LeftS(AktienName.UMSATZTEXT, 100)
            If Trim(AktienName.GEWINN) = "" Then
            End If
            If Trim(AktienName.CASHFLOW) = "" Then
            End If
            If Trim(AktienName.STAMMKAPITAL) = "" Then
            End If
            If Trim(AktienName.STREUBESITZ) = "" Then
            End If
            AktienName.STREUBESITZ = LeftS(AktienName.STREUBESITZ, 15)
            If Trim(AktienName.SPEKULATION) = "" Then
            End If
            AktienName.SPEKULATION = LeftS(AktienName.SPEKULATION, 30)

            ' These fields are always cleared, whatever the input holds.
            AktienName.WKNBASIS = ""
            AktienName.INVENTARWERT = ""
            If Trim(AktienName.EMISSIONSJAHR) = "" Then
            End If
            AktienName.EMISSIONSJAHR = LeftS(AktienName.EMISSIONSJAHR, 10)
            AktienName.EMISSIONSPREIS = ""
            AktienName.EMISSIONSTAG = ""
            AktienName.EMISSIONSKAPITAL = ""
            AktienName.USKUERZEL = ""

            AktienName.BOERSENSTART = ""
            AktienName.LETZTERHANDELSTAG = ""

            If Trim(AktienName.NETTOKONZERNUMSATZ) = "" Then
            End If
            AktienName.NETTOKONZERNUMSATZ = LeftS(AktienName.NETTOKONZERNUMSATZ, 15)
            If Trim(AktienName.BUCHWERT) = "" Then
            End If
            AktienName.BUCHWERT = LeftS(AktienName.BUCHWERT, 15)
            If Trim(AktienName.MARKTKAPITALISIERUNG) = "" Then
            End If
            AktienName.MARKTKAPITALISIERUNG = LeftS(AktienName.MARKTKAPITALISIERUNG, 15)
            If Trim(AktienName.BOERSENWERT) = "" Then
            End If
            AktienName.BOERSENWERT = LeftS(AktienName.BOERSENWERT, 15)

            AktienName.NEUEMISSION = ""
            If Trim(AktienName.ANMERKUNGEN) = "" Then
            End If
            If Trim(AktienName.HVLAST) = "" Then
            End If
            AktienName.HVLAST = LeftS(AktienName.HVLAST, 10)
            If Trim(AktienName.HVNEXT) = "" Then
            End If
            AktienName.HVNEXT = LeftS(AktienName.HVNEXT, 10)
            If Trim(AktienName.AUSGABEAUFSCHLAG) = "" Then
            End If
            AktienName.AUSGABEAUFSCHLAG = LeftS(AktienName.AUSGABEAUFSCHLAG, 5)

            ' The VT_ fields are always reset to fixed values: empty texts, zero positions, length
            ' 3 and "00:00" times.
            AktienName.VT_SENDER = ""
            AktienName.VT_SEITE = 0
            AktienName.VT_UNTERSEITE = 0
            AktienName.VT_ZEILE = 0
            AktienName.VT_SPALTE = 0
            AktienName.VT_LAENGE = 3
            AktienName.VT_UHRZEIT = "00:00" ' Start-Akutell Beginn Seitenaufbau-Zeit
            AktienName.VT_UHRZEIT_ENDE = "00:00"
            AktienName.VT_RESERVE1 = ""
            AktienName.VT_KONTROLL_TEXT = ""
            AktienName.VT_UHRZEIT_DB_BEGINN = "00:00" ' Start-Akutell Beginn Seitenaufbau-Zeit
            AktienName.VT_UHRZEIT_DB_ENDE = "00:00"

            AktienName.IntradayConsorsbank = LaengenPrüfung(AktienName.IntradayConsorsbank, 255)
            AktienName.IntradayYahoo = LaengenPrüfung(AktienName.IntradayYahoo, 255)

            AktienName.AKTIENTYP = ""
            ' An unset date becomes 1 January 1970. Day and month are both 01, so the date order
            ' of the text does not matter.
            If AktienName.DIVIDENDE_DATUM = Nothing Then
                AktienName.DIVIDENDE_DATUM = DateTime.Parse("01.01.1970")
            End If

        Catch ex As Exception
            ' On an exception the remaining steps are skipped, and the record is returned only
            ' partly checked and truncated.
            Fehler.Anzeige("ERROR", "AktienStamm_pruefen", ex, ex.Message, True, True, False)
        End Try

        Return AktienName
    End Function

    Public Function AktienDividende_schreiben(ByVal Dividende As FIMANAktienDividende, ByVal LSQLServer As SQLDatenbank) As Boolean
        Try

            'Aktienstamm erweitern
            Dividende = AktienDividende_pruefen(Dividende)
            ' Returns False when checking or writing throws.
            AktienDividende_schreiben = Dividende.Add(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIENDividende_SCHREIBEN2", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Function Wiki_schreiben(ByVal Wiki As FIMANWiki, ByVal LSQLServer As SQLDatenbank) As Boolean
        Try

            'Aktienstamm erweitern
            Wiki = Wiki_pruefen(Wiki)
            Wiki_schreiben = Wiki.Add(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Wiki_SCHREIBEN2", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Function AktienStamm_schreiben(ByVal AktienName As FIMANAktienName, ByVal LSQLServer As SQLDatenbank) As Boolean
        Try

            'Aktienstamm erweitern
            AktienName = AktienStamm_pruefen(AktienName)
            ' Any incoming UID is replaced by a new GUID, and KURSWERT is always written as 0.
            AktienName.UID = System.Guid.NewGuid().ToString()
            AktienName.KURSWERT = 0
            ' Returns False when an exception is caught, because the function result keeps its
            ' default.
            AktienStamm_schreiben = AktienName.Add(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIENSTAMM_SCHREIBEN2", ex, ex.Message, True, True, False)
        End Try
    End Function


    Public Function AktienInfo_Auswahl(ByVal LSQLServer As SQLDatenbank, ByVal LInt_Nr As Integer) As Boolean

        ' No exception handling here, so read errors reach the caller.
        AktienInfo_Auswahl = GT_AktienInfo_Daten.Read(LInt_Nr, LSQLServer, FIMANMandant.GMandant)

    End Function

    Public Function AktienNews_Auswahl(ByVal LInt_Suchmodus As Integer, ByVal LStr_Suchbegriff As String, ByVal LSQLServer As SQLDatenbank) As Boolean
        ' Passes record number 0, so mode 1 through this overload reads record 0.
        AktienNews_Auswahl = AktienNews_Auswahl(LInt_Suchmodus, LStr_Suchbegriff, 0, LSQLServer)
    End Function

    Public Function AktienNews_Auswahl(ByVal LInt_Suchmodus As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean
        ' Passes an empty search text and record number 0.
        AktienNews_Auswahl = AktienNews_Auswahl(LInt_Suchmodus, "", 0, LSQLServer)
    End Function

    Public Function AktienNews_Auswahl(ByVal LInt_Suchmodus As Integer, ByVal LStr_Suchbegriff As String, ByVal LInt_DatensatzNr As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LBoo_return As Boolean ' Return-Wert
        LBoo_return = False

        Try
            Info_Zeile("INFO", "suche Nachricht", "", False)

            ' Modes 0 to 3 are handled. Any other mode reads nothing and returns False.
            Select Case LInt_Suchmodus
                Case 0 ' Aktiename
                    LBoo_return = GT_AktienNews_Daten.ReadAktiename(LStr_Suchbegriff, LSQLServer, FIMANMandant.GMandant)
                Case 1 ' DatensatzNr.
                    LBoo_return = GT_AktienNews_Daten.ReadNr(LInt_DatensatzNr, LSQLServer, FIMANMandant.GMandant)
                Case 2 ' Link
                    LBoo_return = GT_AktienNews_Daten.ReadLink(LStr_Suchbegriff, LSQLServer, FIMANMandant.GMandant)
                Case 3 ' Nummer
                    LBoo_return = GT_AktienNews_Daten.ReadNummer(LStr_Suchbegriff, LSQLServer, FIMANMandant.GMandant)
            End Select

        Catch ex As Exception
            ' After a failed read the shared news record is emptied, so callers do not keep stale
            ' data.
            GT_AktienNews_Daten = AktienNews_leer(GT_AktienNews_Daten)
            Fehler.Anzeige("ERROR", "AKTIENNEWS_AUSWAHL2", ex, ex.Message, True, True, False)
        End Try

        AktienNews_Auswahl = LBoo_return

    End Function


    Public Function AktienNews_pruefen(ByVal LT_AktienNews_Daten As FIMANNews) As FIMANNews
        ' Anbieter and Nachricht are tested without Trim, so text made only of spaces is kept as
        ' it is.
        If LT_AktienNews_Daten.Anbieter = "" Then
            LT_AktienNews_Daten.Anbieter = " "
        End If
        If LT_AktienNews_Daten.Nachricht = "" Then
            LT_AktienNews_Daten.Nachricht = "?"
        End If
        If Trim(LT_AktienNews_Daten.Reserve3) = "" Then
            LT_AktienNews_Daten.Reserve3 = "?"
        End If
        ' Trim treats Nothing as empty, so a missing title becomes "?" before .Length is read and
        ' cannot fail there.
        If Trim(LT_AktienNews_Daten.Titel) = "" Then
            LT_AktienNews_Daten.Titel = "?"
        End If

        ' Titles are cut to Laenge_News_Titel (80) characters. WKN and ISIN are cut to 250
        ' characters, and Link has no cap.
        If LT_AktienNews_Daten.Titel.Length > Laenge_News_Titel Then
            LT_AktienNews_Daten.Titel = LeftS(LT_AktienNews_Daten.Titel, Laenge_News_Titel)
        End If

        If Trim(LT_AktienNews_Daten.WKN) = "" Then
            LT_AktienNews_Daten.WKN = "?"
        End If
        If LT_AktienNews_Daten.WKN.Length > 250 Then
            LT_AktienNews_Daten.WKN = LeftS(LT_AktienNews_Daten.WKN, 250)
        End If


        If Trim(LT_AktienNews_Daten.ISIN) = "" Then
            LT_AktienNews_Daten.ISIN = "?"
        End If
        If LT_AktienNews_Daten.ISIN.Length > 250 Then
            LT_AktienNews_Daten.ISIN = LeftS(LT_AktienNews_Daten.ISIN, 250)
        End If

        If Trim(LT_AktienNews_Daten.Link) = "" Then
            LT_AktienNews_Daten.Link = "?"
        End If

        Return LT_AktienNews_Daten
    End Function

    Public Function AktienNews_aendern(ByVal LSQLServer As SQLDatenbank) As Boolean

        Info_Zeile("INFO", "Nachricht wird gesichert", "", False)
        AktienNews_aendern = GT_AktienNews_Daten.Change(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)
        OKOFF()

    End Function

    Public Function AktienNews_gelesen(ByVal LSQLServer As SQLDatenbank) As Boolean
        Info_Zeile("INFO", "Nachricht wird gesichert", "", False)
        AktienNews_gelesen = GT_AktienNews_Daten.ChangeGelesen(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)
        OKOFF()
    End Function


    ''' <summary>
    ''' Writes the shared GT_AktienNews_Daten as it stands, so it must be filled before the call.
    ''' </summary>
    Public Function AktienNews_schreiben(ByVal LSQLServer As SQLDatenbank) As Boolean

        AktienNews_schreiben = GT_AktienNews_Daten.Add(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)
        OKOFF()

    End Function

    Public Function AktienNotizen_schreiben(ByVal LSQLServer As SQLDatenbank) As Boolean

        ' Writes the same shared GT_AktienInfo_Daten that AktienInfo_Auswahl reads into.
        AktienNotizen_schreiben = GT_AktienInfo_Daten.Add(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)
        OKOFF()

    End Function

    Public Function AktienKGV_schreiben(ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LStr_Treffer As String = ""

        ' Checks the shared KGV record in place before it is added.
        AktienKGV_pruefen()


        AktienKGV_schreiben = GT_AktienKGV_Daten.Add(LSQLServer, FIMANMandant.GMandant)

        Info_Zeile("", "", "", False)
        OKOFF()

    End Function

    Public Sub Internet_Import_fnet_Hinweis()
        Agenten_Speak("Import-Hinweis", "Es werden nur Aktienkurse über das Internet geladen und dann importiert. Eine Zwischenablage erfolgt auf der Festplatte. Leider scheint fnet.de seine Kurs-Seiten seit Januar 2001 öfters derart umzubauen, so daß nicht immer ein Datenimport von deren Homepage möglich ist. Es wird aber nach einer dauerhaften Alternative gesucht !", True, False, AgentenSpeakIcons.None)
    End Sub

    Public Sub Hauptprotokoll_anzeigen(ByVal LStr_Modul As String, ByVal LInt_Protokoll_Richtung As Integer, ByVal LStr_Text As String)
        ' LInt_Protokoll_Richtung:  Import:0; Export:1

        If GBoo_Internet_ausführliches_Protokoll = True Then
            ' Only direction 0 or 1 shows anything, and only when the detailed protocol is on.
            If LInt_Protokoll_Richtung = 0 Then ' Import
                Info_Zeile("INFO", LStr_Text, "", False)
            ElseIf LInt_Protokoll_Richtung = 1 Then ' Export
                Info_Zeile("INFO", LStr_Text, "", True)
            End If
        End If
    End Sub

    Public Sub Hauptprotokoll_anzeigen_Strich(ByVal LBoo_Beginn As Boolean, ByVal LStr_Anbieter As String, ByVal Protokoll As FIMANProtokoll)
        Select Case LBoo_Beginn
            ' MagicWand gives the separator lines a normal font and no warning marker.
            Case True : Call Hauptprotokoll_anzeigen(LStr_Anbieter, Protokoll, "--------------------------------------------- Beginn:" & LStr_Anbieter & " ----------", AgentenSpeakIcons.MagicWand)
            Case False : Call Hauptprotokoll_anzeigen(LStr_Anbieter, Protokoll, "--------------------------------------------- Ende:  " & LStr_Anbieter & " ----------", AgentenSpeakIcons.MagicWand)
        End Select

    End Sub


    Public Sub Spaltenzahl_stimmt_nicht_mehr(ByVal LStr_Routine As String, ByVal LStr_Anbieter As String, ByVal LInt_SpaltenLaenge As Integer, ByVal LStr_File_Name As String, ByVal LStr_Text As String, ByVal Protokoll As FIMANProtokoll)

        ' A column count of 1 is ignored, with neither a log line nor a mail.
        If LInt_SpaltenLaenge = 1 Then Exit Sub

        Call Hauptprotokoll_anzeigen(LStr_Routine, Protokoll, "Die Spalten-Zahl (" & LStr_Anbieter & ") hat sich geändert: " & LInt_SpaltenLaenge.ToString, AgentenSpeakIcons.Harp)


        Dim LStr_Betreff As String
        ' The subject carries the time to the minute, so repeated warnings are told apart by time.
        LStr_Betreff = Konstanten.Programmname() & "-Datenimport-Fehler " & Format(Now, "dd.MM.yyyy  HH:mm")

        'Fehlermeldung per E-Mail
        Dim LStr_Mail_Text As String
        LStr_Mail_Text = "Die Datei konnte nicht importiert werden (" & LStr_Anbieter & ") (" & LStr_File_Name & ") " & LStr_Text & NewLine()
        ' The mail repeats the changed column count after the caller's text.
        LStr_Mail_Text = LStr_Mail_Text & "Die Spalten-Zahl (" & LStr_Anbieter & ") hat sich geändert: " & LInt_SpaltenLaenge.ToString

        Mail_versenden_allgemein(LStr_Betreff, LStr_Mail_Text)

    End Sub
    Public Sub Spaltenzahl_stimmt_nicht_mehr(ByVal LStr_Routine As String, ByVal LStr_Anbieter As String, ByVal LInt_SpaltenLaenge As Integer, ByVal LStr_File_Name As String, ByVal Protokoll As FIMANProtokoll)

        If LInt_SpaltenLaenge = 1 Then Exit Sub

        Call Hauptprotokoll_anzeigen(LStr_Routine, Protokoll, "Die Spalten-Zahl (" & LStr_Anbieter & ") hat sich geändert: " & LInt_SpaltenLaenge.ToString, AgentenSpeakIcons.Harp)

        Dim LStr_Betreff As String
        LStr_Betreff = Konstanten.Programmname() & "-Datenimport-Fehler " & Format(Now, "dd.MM.yyyy  HH:mm")

        'Fehlermeldung per E-Mail
        Dim LStr_Mail_Text As String
        ' This mail omits the column count, but the log line above still includes it.
        LStr_Mail_Text = "Die Datei konnte nicht importiert werden (" & LStr_Anbieter & ") (" & LStr_File_Name & ") "

        Mail_versenden_allgemein(LStr_Betreff, LStr_Mail_Text)

    End Sub

    Public Sub Spaltenzahl_stimmt_nicht_mehr(ByVal LInt_FehlerhafteSpalte As Integer, ByVal LInt_MaxFehlerhafteSpalte As Integer, ByVal LInt_FehlerhafteSpaltenLaenge As Integer, ByVal LStr_Provider As String, ByVal LStr_File_Name As String, ByVal Protokoll As FIMANProtokoll)

        ' wenn unter einer bestimmten anzahl, dann nichts tun
        If LInt_FehlerhafteSpalte <= LInt_MaxFehlerhafteSpalte Then Exit Sub

        Dim LStr_Text As String
        LStr_Text = "/ Es wurden " & LInt_FehlerhafteSpalte.ToString & " falsche Spalten erkannt"
        ' The log module name is built as "Import_" plus the provider, and the mail text carries
        ' the number of wrong columns.
        Call Spaltenzahl_stimmt_nicht_mehr("Import_" & LStr_Provider, LStr_Provider, LInt_FehlerhafteSpaltenLaenge, LStr_File_Name, LStr_Text, Protokoll)

    End Sub

    Public Sub Hauptprotokoll_anzeigen(ByVal LStr_Modul As String, ByVal Protokoll As FIMANProtokoll, ByVal LStr_Text As String, ByVal LEnu_Icon_Nummer As AgentenSpeakIcons)
        ' Icon_Nummer: 0 = kein, 1 = Alarm, 2 = Information, 3 = Information Alarm
        Try
            ' Line breaks are removed so each entry stays on one line in the log and in the list.
            LStr_Text = LStr_Text.Replace(vbCr, "").Replace(vbLf, "")
            FIMANLogging.Add(LStr_Modul, LStr_Text, "24.04.22.2061", GSQLServer, FIMANMandant.GMandant)


            If GBoo_Internet_ausführliches_Protokoll = True Then
                ' List mode adds a row to the list view. Logging mode only writes the status line.
                ' Both need the detailed protocol switched on.
                If Protokoll.Protokoll_Art = FIMANProtokoll.Art.List Then

                    Try


                        If Protokoll.LBoo_Fenster_nach_vorne_bringen = True Then
                            ' This block has its own handler, so a failure while bringing the
                            ' panel forward does not stop the entry from being added.
                            Try
                                Protokoll.PanVerlaufsanzeige.PanelName.BringToFront()
                                Hauptmenue_MDIForm_Refresh()
                                Protokoll.PanVerlaufsanzeige.PanelName.Visible = Protokoll.PanVerlaufsanzeige.sichtbar
                            Catch ex As Exception

                            End Try

                        End If

                        Dim LStr_Item As String
                        ' The first column holds a running one-based number taken from the current
                        ' row count.
                        LStr_Item = (Protokoll.LvProtokoll.Items.Count + 1).ToString
                        Dim listItem As New ListViewItem(LStr_Item)
                        listItem.Tag = 0

                        Dim LStr_Icon_Nummer As String = ""
                        Dim FontKursiv As System.Drawing.Font = Nothing
                        Dim FontNormal As System.Drawing.Font = Nothing
                        Dim FontKursiv2 As System.Drawing.Font = Nothing

                        If LEnu_Icon_Nummer = AgentenSpeakIcons.Harp Then FontKursiv = New System.Drawing.Font(FIMANParameter.GStr_SchriftListen_Nachrichten.FONT, FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE, System.Drawing.FontStyle.Italic)
                        If LEnu_Icon_Nummer = AgentenSpeakIcons.MagicWand OrElse LEnu_Icon_Nummer = AgentenSpeakIcons.None Then FontNormal = New System.Drawing.Font(FIMANParameter.GStr_SchriftListen_Nachrichten.FONT, FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE, System.Drawing.FontStyle.Regular)
                        If LEnu_Icon_Nummer = AgentenSpeakIcons.Arrow Then FontKursiv2 = New System.Drawing.Font(FIMANParameter.GStr_SchriftListen_Nachrichten.FONT, FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE, System.Drawing.FontStyle.Italic)

                        ' Harp and Arrow rows are italic and marked "Warnung". Other icons leave
                        ' the warning column empty.
                        Select Case LEnu_Icon_Nummer
                            Case AgentenSpeakIcons.Harp
                                listItem.Font = FontKursiv
                                LStr_Icon_Nummer = "Warnung"
                            Case AgentenSpeakIcons.MagicWand
                                listItem.Font = FontNormal
                                LStr_Icon_Nummer = ""
                            Case AgentenSpeakIcons.None
                                listItem.Font = FontNormal
                                LStr_Icon_Nummer = ""
                            Case AgentenSpeakIcons.Arrow
                                listItem.Font = FontKursiv2
                                LStr_Icon_Nummer = "Warnung"

                        End Select

                        listItem.SubItems.Add(LStr_Icon_Nummer)

                        listItem.SubItems.Add(LStr_Text)
                        Protokoll.LvProtokoll.Items.Add(listItem)
                        ' Scrolls so that the newest entry stays visible.
                        Protokoll.LvProtokoll.EnsureVisible(Protokoll.LvProtokoll.Items.Count - 1)
                        Info_Zeile("INFO", LStr_Text, "", False)


                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Hauptprotokoll_anzeigen", ex, ex.Message, True, True, False)
                    End Try
                ElseIf Protokoll.Protokoll_Art = FIMANProtokoll.Art.Logging Then

                    Info_Zeile("INFO", LStr_Text, "", True)

                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Hauptprotokoll_anzeigen2", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub Prozent_Anzeige(ByVal pbProgressBar As System.Windows.Forms.ProgressBar, ByVal lblPfadAnzeige As System.Windows.Forms.Label, ByVal lblInfoText As System.Windows.Forms.Label, ByVal LStr_Anzeige_Text As String, ByVal LInt_Prozent As Integer, ByVal LInt_Protokoll_Art As Integer)
        ' LInt_Protokoll_Art: 0=List, 1=Logging
        If LInt_Protokoll_Art = 0 Then
            MStr_Pfad_Anzeige1 = LStr_Anzeige_Text
            ' ProgressBar.Value throws ArgumentOutOfRangeException outside the bar's range. There
            ' is no handler here, so the exception reaches the caller.
            pbProgressBar.Value = LInt_Prozent
            Zeit_Anzeige(lblInfoText, LInt_Prozent)
            lblPfadAnzeige.Text = MStr_Pfad_Anzeige1
            lblPfadAnzeige.Refresh()
        End If
    End Sub

    Public Sub Prozent_Anzeige(ByVal LInt_ImportFenster As ImportFenster, ByVal LStr_Anzeige_Text As String, ByVal LInt_Prozent As Integer, ByVal Protokoll As FIMANProtokoll)
        ' LInt_Protokoll_Art: 0=List, 1=Logging

        Try

            ' Only list protocols update the windows. The handler below reports an out-of-range
            ' percentage instead of letting it through.
            If Protokoll.Protokoll_Art = FIMANProtokoll.Art.List Then
                Wait(1)

                MStr_Pfad_Anzeige1 = LStr_Anzeige_Text


                Select Case LInt_ImportFenster
                    Case ImportFenster.Internet
                        Internet_Updates_MDI.ProgressBar1.Value = LInt_Prozent
                        Zeit_Anzeige(LInt_ImportFenster, LInt_Prozent)
                        Internet_Updates_MDI.Pfad_Anzeige1.Text = MStr_Pfad_Anzeige1
                        Internet_Updates_MDI.Pfad_Anzeige1.Refresh()
                    Case ImportFenster.Aktie
                        Aktien_Import.ProgressBar1.Value = LInt_Prozent
                        Zeit_Anzeige(LInt_ImportFenster, LInt_Prozent)
                        Aktien_Import.Pfad_Anzeige1.Text = MStr_Pfad_Anzeige1
                        Aktien_Import.Pfad_Anzeige1.Refresh()
                    Case ImportFenster.Kurse
                End Select

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Prozent_Anzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub Zeit_Anzeige(ByVal lblInfoText As System.Windows.Forms.Label, ByVal LInt_Prozent As Integer)

        Try
            MInt_Zeit_Zähler = MInt_Zeit_Zähler + 1
            ' The label is recalculated only on every 11th call. The counter is module-level, so
            ' all progress displays share it.
            If MInt_Zeit_Zähler > 10 Then
                MInt_Zeit_Zähler = 0
                Dim LDou_Restzeit As Double
                ' A zero percentage leaves before the division, but the counter has already been
                ' reset, so that call still uses up its turn.
                If LInt_Prozent = 0 Then Exit Sub

                Dim LDou_Jetzt_Zeit As Double

                LDou_Jetzt_Zeit = Now.ToOADate
                Dim LDou_Vergangene_Zeit As Double, LDou_Übrige_Zeit As Double, LDat_Übrige_Zeit As Date
                LDou_Vergangene_Zeit = LDou_Jetzt_Zeit - MDou_Beginn_Zeit
                ' Remaining time is elapsed time scaled by the undone share, in OLE Automation
                ' days. Example: 0.1 days elapsed at 30 % gives 0.1 / 30 * 70 = 0.2333 days, shown
                ' as 5:36:00.
                LDou_Übrige_Zeit = LDou_Vergangene_Zeit / LInt_Prozent * (100 - LInt_Prozent)
                LDat_Übrige_Zeit = Date.FromOADate(LDou_Übrige_Zeit)
                ' At exactly 1 % the label is cleared instead of showing an estimate.
                If LInt_Prozent > 1 Then
                    ' "H:mm:ss" shows only the time of day, so a remainder of a day or more loses
                    ' its whole days.
                    lblInfoText.Text = Format(LDat_Übrige_Zeit, "H:mm:ss")
                Else
                    lblInfoText.Text = ""
                End If
                lblInfoText.Refresh()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Zeit_Anzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
