Imports FIMANFassade
Imports FIMANHelper

Imports System.Environment
Imports System.Windows.Forms
Imports FIMAN_PrintListViewVB
Imports FIMANKonstante

Partial Module Aktien_Modul

#Region "GBoo_Aktie_anlegen"
    '11.02.2014
    '10.02.2014

    '01.02.2014

#End Region



#Region "Aktienstamm_schreiben ISIN"

    ''' <summary>
    ''' Aktienstamm NeuAnlageISIN
    ''' </summary>
    ''' <param name="AktienName">AktienName</param>
    ''' <param name="kurs">kurs</param>
    ''' <param name="LStr_MarktSegment">LStr_MarktSegment</param>
    ''' <param name="LInt_AktienArt">LInt_AktienArt</param>
    ''' <param name="Protokoll">Protokoll</param>
    ''' <param name="LSQLServer">LSQLServer</param>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Public Sub AktienStamm_NeuAnlageISIN(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal LStr_MarktSegment As String, ByVal LInt_AktienArt As Integer, ByVal Protokoll As FIMANProtokoll,
                                    LSQLServer As SQLDatenbank)
        ' A factor of 0 becomes 1 before either path below copies it, so an unset factor reaches
        ' the dialog or the record as 1.
        If AktienName.SPLITTINGFAKTOR = 0.0 Then AktienName.SPLITTINGFAKTOR = 1.0
        ' At least one of WKN, ISIN or ticker must be non-blank. Otherwise nothing is changed,
        ' written or closed.
        If Trim(AktienName.WKN) <> "" Or Trim(AktienName.ISIN) <> "" Or Trim(AktienName.TICKER) <> "" Then
            Dim LStr_Aktienname As String = ""
            Dim LStr_Info As String = ""
            Dim LDoub_Splittingfaktor As Double

            Dim LStr_WKN As String = ""
            Dim LStr_Suchname As String = ""
            Dim LStr_Ticker As String = ""
            Dim LStr_Ticker2 As String = ""
            Dim LStr_ISIN As String = ""
            Dim LStr_Ausgabeaufschlag As String = ""
            Dim LStr_Waehrung As String = ""

            If Not Aktien_Modul.GBoo_Import_NeuAnlage_alle Then
                ' With a blank name nothing is shown, changed or written.
                If Trim(AktienName.AKTIE) = "" Then
                    Exit Sub
                End If
                If Trim(AktienName.AKTIE) <> "" Then
                    '22.09.2014
                    Aktien_Kurse_Import_Neuanlage.Aktienfirma = AktienName.AKTIE

                    '17.02.2014
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO

                    Aktien_Kurse_Import_Neuanlage.Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    Aktien_Kurse_Import_Neuanlage.Marktsegment = LStr_MarktSegment
                    Aktien_Kurse_Import_Neuanlage.WKN = AktienName.WKN
                    Aktien_Kurse_Import_Neuanlage.Suchname = AktienName.SUCHNAME
                    Aktien_Kurse_Import_Neuanlage.Ticker = AktienName.TICKER
                    Aktien_Kurse_Import_Neuanlage.Ticker2 = AktienName.TICKER2
                    Aktien_Kurse_Import_Neuanlage.ISIN = AktienName.ISIN
                    Aktien_Kurse_Import_Neuanlage.Aktienart = LInt_AktienArt
                    Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO

                    '26.04.2023
                    Aktien_Kurse_Import_Neuanlage.Waehrung = AktienName.WAEHRUNG

                    Aktien_Kurse_Import_Neuanlage.ShowDialog()

                    '22.09.2014
                    LStr_Aktienname = Aktien_Kurse_Import_Neuanlage.Aktienfirma

                    '17.02.2014
                    LStr_Info = Aktien_Kurse_Import_Neuanlage.Info

                    ' These are read back once the modal dialog has returned. Its DialogResult is
                    ' not looked at, so the edited fields are used however the dialog was closed.
                    LDoub_Splittingfaktor = Aktien_Kurse_Import_Neuanlage.Splittingfaktor
                    LStr_MarktSegment = Aktien_Kurse_Import_Neuanlage.Marktsegment
                    LInt_AktienArt = Aktien_Kurse_Import_Neuanlage.Aktienart

                    LStr_WKN = Aktien_Kurse_Import_Neuanlage.WKN
                    LStr_Suchname = Aktien_Kurse_Import_Neuanlage.Suchname
                    LStr_Ticker = Aktien_Kurse_Import_Neuanlage.Ticker
                    LStr_Ticker2 = Aktien_Kurse_Import_Neuanlage.Ticker2
                    LStr_ISIN = Aktien_Kurse_Import_Neuanlage.ISIN

                    LStr_Ausgabeaufschlag = Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag

                    '17.02.2014
                    LStr_Info = Aktien_Kurse_Import_Neuanlage.Info

                    '26.04.2023
                    LStr_Waehrung = Aktien_Kurse_Import_Neuanlage.Waehrung

                End If
                '31.01.2014
            ElseIf Aktien_Modul.GBoo_Import_NeuAnlage_alle Then
                '10.02.2014
                If Trim(AktienName.AKTIE) <> "" Then
                    '11.02.2014
                    Aktien_Modul.GBoo_Aktie_anlegen = True

                    ' Bulk import takes the record as passed, without showing the dialog, and
                    ' flags it for creation.
                    LStr_Aktienname = AktienName.AKTIE

                    '17.02.2014
                    LStr_Info = AktienName.INFO

                    LDoub_Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    LStr_MarktSegment = LStr_MarktSegment
                    LStr_WKN = AktienName.WKN
                    LStr_Suchname = AktienName.SUCHNAME
                    LStr_Ticker = AktienName.TICKER
                    LStr_Ticker2 = AktienName.TICKER2
                    LStr_ISIN = AktienName.ISIN

                    LStr_Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG

                    '17.02.2014
                    LStr_Info = AktienName.INFO

                    '26.04.2023
                    LStr_Waehrung = AktienName.WAEHRUNG


                End If
            End If
            ' Texts are cut to fixed maximum lengths before saving: name 250, info 200, segment,
            ' WKN, search name and tickers 20, ISIN 30, surcharge 5, currency 3. Shorter strings
            ' pass through unchanged.
            AktienName.AKTIE = Left(LStr_Aktienname, 250)
            ' LOGO, SEGMENT2 and SEGMENT3 are set to a single space, not to an empty string.
            AktienName.LOGO = " "
            AktienName.INFO = Left(LStr_Info, 200)
            AktienName.SPLITTINGFAKTOR = LDoub_Splittingfaktor
            AktienName.SEGMENT = Left(LStr_MarktSegment, 20)
            AktienName.SEGMENT2 = " "
            AktienName.SEGMENT3 = " "
            AktienName.AKTIENART = LInt_AktienArt
            AktienName.WKN = Left(LStr_WKN, 20)
            AktienName.SUCHNAME = Left(LStr_Suchname, 20)
            AktienName.TICKER = Left(LStr_Ticker, 20)
            AktienName.TICKER2 = Left(LStr_Ticker2, 20)
            AktienName.ISIN = Left(LStr_ISIN, 30)

            AktienName.AUSGABEAUFSCHLAG = Left(LStr_Ausgabeaufschlag, 5)

            AktienName.INFO = Left(LStr_Info, 200)
            AktienName.WAEHRUNG = Left(LStr_Waehrung, 3)

            Dim LName_alt As New FIMANAktienName

            ' Wenn "Aktie  "  Nicht gefüllt ist unterbrechen
            LName_alt = Aktienname_readAktieISIN(AktienName.AKTIE, AktienName.ISIN, LSQLServer)

            ' A record is created only if none exists with this name and ISIN, or if the one found
            ' has a blank name. An existing named record is left untouched and GBoo_Aktie_anlegen
            ' is reset to False.
            If LName_alt Is Nothing OrElse LName_alt.AKTIE Is Nothing Then
                AktienStamm_anlegenISIN(AktienName, kurs, 0, Protokoll, LSQLServer)
            Else

                '06.12.2013
                If LName_alt.AKTIE IsNot Nothing Then
                    If Trim(LName_alt.AKTIE) = "" Then
                        AktienStamm_anlegenISIN(AktienName, kurs, 0, Protokoll, LSQLServer)
                        '11.02.2014
                    Else
                        '12.02.2014
                        Aktien_Modul.GBoo_Aktie_anlegen = False
                    End If
                Else
                    '12.02.2014
                    Aktien_Modul.GBoo_Aktie_anlegen = False
                End If
            End If

            ' Reached on both paths, including bulk import, where the form was never shown.
            Aktien_Kurse_Import_Neuanlage.Close()
        End If


    End Sub
#End Region

#Region "AktienStamm_anlegen Durchschuss"

    ''' <summary>
    ''' Aktienstamm anlegen
    ''' </summary>
    ''' <param name="AktienName">AktienName</param>
    ''' <param name="kurs">kurs</param>
    ''' <param name="typ">typ</param>
    ''' <param name="Protokoll">Protokoll</param>
    ''' <param name="LSQLServer">LSQLServer</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub AktienStamm_anlegen(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal typ As KURSTYP,
                                ByVal Protokoll As FIMANProtokoll,
                                LSQLServer As SQLDatenbank)

        '12.10.2014

        '29.09.2010
        If AktienStamm_schreiben(AktienName, FIMANDatenbank.GSQLServer) Then

            '27.11.2018
            '650
            GBoo_Internet_ausführliches_Protokoll = True

            '22.06.2013

            Hauptprotokoll_anzeigen("AktienStamm", Protokoll, " Der Wert " & Left(AktienName.AKTIE, 40) & " wurde angelegt", 2)
            '26.03.2016
            If AktienName.AKTIENART <> 8 Then
                ' Type 8 gets a factor of 1.0. Every other type takes the factor for the
                ' module-level Waehrung_Nr, not for the record's WAEHRUNG field.
                kurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
            Else
                kurs.Eurofaktor = 1.0
            End If

            '26.03.2016
            '26.01.2013
            If AktienName.KURSWERT > 0 Then


                '04.08.2013
                ' Überpüfen ob der Kurs angelegt wurde
                '17.06.2016
                If AktienName.AKTIE <> "" Then
                    ' The price is written only after the master record was saved, and only with a
                    ' positive KURSWERT and a non-empty name. The master record goes to
                    ' FIMANDatenbank.GSQLServer, the price to the LSQLServer passed in. A failed
                    ' price write is only reported, and the master record stays.
                    If kurs.Add(LSQLServer, GMandant) = False Then
                        HelperModul.Agenten_Speak("Kurse schreiben", "Der Kurs für " & AktienName.AKTIE & " konnte nicht geschrieben werden", True, True, 0)
                    End If
                Else
                    ' Logs the quote date and kurs.NR_Aktien, since the name is empty in this
                    ' branch.
                    Hauptprotokoll_anzeigen("AktienStamm", Protokoll, Format(AktienName.KURSDATUM, "dd.MM.yyyy") & " Fehler: Finde den Wert nicht:" & kurs.NR_Aktien.ToString(), 1)
                End If

            End If


        Else
            ' When the master record cannot be saved, no price is written either.
            HelperModul.Agenten_Speak("Neuanlage", "Dieser Wert konnte leider nicht angelegt werden: " & AktienName.AKTIE, True, True, 0)
        End If

    End Sub
#End Region

#Region "AktienStamm_anlegenISIN "
    ''' <summary>
    ''' AktienStamm_anlegen
    ''' </summary>
    ''' <param name="AktienName">AktienName</param>
    ''' <param name="kurs">kurs</param>
    ''' <param name="typ">typ</param>
    ''' <param name="Protokoll">Protokoll</param>
    ''' <param name="LSQLServer">LSQLServer</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub AktienStamm_anlegenISIN(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal typ As KURSTYP,
                                   ByVal Protokoll As FIMANProtokoll,
                                   LSQLServer As SQLDatenbank)

        '12.10.2014

        '29.09.2010
        If AktienStamm_schreiben(AktienName, FIMANDatenbank.GSQLServer) = True Then

            '27.11.2018
            '650
            GBoo_Internet_ausführliches_Protokoll = True

            '22.06.2013

            Hauptprotokoll_anzeigen("AktienStamm", Protokoll, " Der Wert " & Left(AktienName.AKTIE, 40) & " wurde angelegt", 2)
            '26.03.2016
            If AktienName.AKTIENART <> 8 Then
                ' Same rules as in AktienStamm_anlegen: type 8 gets 1.0, every other type takes
                ' the factor for Waehrung_Nr.
                kurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
            Else
                kurs.Eurofaktor = 1.0
            End If

            '26.03.2016
            '26.01.2013
            If AktienName.KURSWERT > 0 Then


                '04.08.2013
                ' Überpüfen ob der Kurs angelegt wurde
                '17.06.2016
                If AktienName.AKTIE <> "" Then
                    If kurs.Add(LSQLServer, GMandant) = False Then
                        HelperModul.Agenten_Speak("Kurse schreiben", "Der Kurs für " & AktienName.AKTIE & " konnte nicht geschrieben werden", True, True, 0)
                    End If
                Else
                    Hauptprotokoll_anzeigen("AktienStamm", Protokoll, Format(AktienName.KURSDATUM, "dd.MM.yyyy") & " Fehler: Finde den Wert nicht:" & kurs.NR_Aktien.ToString(), 1)
                End If

            End If


        Else
            HelperModul.Agenten_Speak("Neuanlage", "Dieser Wert konnte leider nicht angelegt werden: " & AktienName.AKTIE, True, True, 0)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' AktienStamm_anlegen
    ''' </summary>
    ''' <param name="AktienName">AktienName</param>
    ''' <param name="kurs">kurs</param>
    ''' <param name="typ">typ</param>
    ''' <param name="Protokoll">Protokoll</param>
    ''' <param name="LSQLServer">LSQLServer</param>
    ''' <remarks>
    ''' 30.06.2013
    ''' 23.06.2013
    ''' </remarks>
    Public Sub AktienStamm_anlegenWKN(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal typ As KURSTYP,
                                    ByVal Protokoll As FIMANProtokoll,
                                    LSQLServer As SQLDatenbank)

        '12.10.2014

        '29.09.2010
        If AktienStamm_schreiben(AktienName, FIMANDatenbank.GSQLServer) = True Then

            '27.11.2018
            '650
            GBoo_Internet_ausführliches_Protokoll = True

            '22.06.2013

            Hauptprotokoll_anzeigen("AktienStamm", Protokoll, " Der Wert " & Left(AktienName.AKTIE, 40) & " wurde angelegt", 2)
            '26.03.2016
            If AktienName.AKTIENART <> 8 Then
                ' Same rules as in AktienStamm_anlegen: type 8 gets 1.0, every other type takes
                ' the factor for Waehrung_Nr.
                kurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
            Else
                kurs.Eurofaktor = 1.0
            End If

            '26.03.2016
            '26.01.2013
            If AktienName.KURSWERT > 0 Then


                '04.08.2013
                ' Überpüfen ob der Kurs angelegt wurde
                '17.06.2016
                If AktienName.AKTIE <> "" Then
                    If kurs.Add(LSQLServer, GMandant) = False Then
                        HelperModul.Agenten_Speak("Kurse schreiben", "Der Kurs für " & AktienName.AKTIE & " konnte nicht geschrieben werden", True, True, 0)
                    End If
                Else
                    Hauptprotokoll_anzeigen("AktienStamm", Protokoll, Format(AktienName.KURSDATUM, "dd.MM.yyyy") & " Fehler: Finde den Wert nicht:" & kurs.NR_Aktien.ToString(), 1)
                End If

            End If


        Else
            HelperModul.Agenten_Speak("Neuanlage", "Dieser Wert konnte leider nicht angelegt werden: " & AktienName.AKTIE, True, True, 0)
        End If

    End Sub

    '16.07.2009()
    Public Function GetSetting_BoersenFeiertage(LSQLServer As SQLDatenbank) As StringInt

        ' Entries are day and month without a year, comma-separated, some with a leading space, so
        ' whoever splits this value has to trim each item.
        Dim Defaultvariante As StringInt = New StringInt("01.01.,25.12., 26.12., 31.12.", 0)
        Dim LSetting As StringInt = Nothing
        LSetting = FIMANSettings.SettingAuslesen("BoersenFeiertage", Defaultvariante, "Tage, an denen nicht an der Börse gehandelt wird", LSQLServer, False, GMandant)
        Return LSetting

    End Function

    ''' <summary>
    ''' The WebClient belongs to the caller; it is neither created nor disposed here.
    ''' </summary>
    Public Function NetWebClient_Download(ByVal LStr_URL As String, webCltnt As System.Net.WebClient, LBoo_Mailversand_bei_Fehler As Boolean) As String

        Dim LStr_Rueckmeldung As String = ""
        Try
            ' DownloadString throws on HTTP and network errors. That case and an empty body both
            ' end with "" being returned, so callers cannot tell them apart by the result.
            LStr_Rueckmeldung = webCltnt.DownloadString(LStr_URL)
            If LStr_Rueckmeldung = "" Then
                If LBoo_Mailversand_bei_Fehler Then
                    Download_Fehler_MailVersand(LStr_URL)
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Modul:NetWebClient_Download", ex, ex.Message, True, True, False)
            If LBoo_Mailversand_bei_Fehler Then
                Download_Fehler_MailVersand(LStr_URL)
            End If
        End Try
        Return LStr_Rueckmeldung

    End Function

    Public Function HTTPPost_Download(ByVal LStr_URL As String, ByVal LStr_Filename As String, LBoo_Mailversand_bei_Fehler As Boolean) As String
        Dim LStr_Rueckmeldung As String = ""
        Try
            If Download_HTTP_Post(LStr_URL, LStr_Filename) = False Then
                Info_Zeile("ERROR", "Der Download von " + LStr_URL + " klappte nicht.", "", False)
                If LBoo_Mailversand_bei_Fehler Then
                    Download_Fehler_MailVersand(LStr_URL)
                End If
            Else
                ' Success is signalled with the text "ok", not with content. A False result leaves
                ' "", and an exception returns whatever iNetReadFile_Fehler gives back.
                LStr_Rueckmeldung = "ok"
            End If
        Catch ex As Exception
            LStr_Rueckmeldung = iNetReadFile_Fehler(LStr_URL, LStr_Rueckmeldung, ex)
            If LBoo_Mailversand_bei_Fehler Then
                Download_Fehler_MailVersand(LStr_URL)
            End If

        End Try
        Return LStr_Rueckmeldung

    End Function

#Region "Internet_Import_ALTERNATIV_Hinweis Download per Brwoser"

    ''' <summary>
    ''' Internet_Import_ALTERNATIV_Hinweis
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Internet_Import_ALTERNATIV_Hinweis()

        '20.09.2010
        '15.06.2011
        Agenten_Speak("Import-Hinweis", "Es werden Kurse fremder Anbieter über das Internet geladen und dann importiert. " _
         &
          "Hierfür können wir keine Garantie übernehmen. " &
          "Bitte informieren Sie sich bei Ihrem Kursanbieter über Schnittstellen, etc. " &
          "Eine Zwischenablage erfolgt auf der Festplatte. " &
          "Bitte informieren Sie sich auf der Homepage, in welchen Zeitabständen die Updates durchgeführt werden!", True, False, 0)


    End Sub
#End Region

#Region "Internet_Import_DIREKT_UPDATE_Hinweis Download per brwoser"

    ''' <summary>
    ''' Internet_Import_Direkt_UPDATE_Hinweis
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Internet_Import_DIREKT_UPDATE_Hinweis()

        '02.08.2011
        '20.09.2010
        '15.06.2011
        Agenten_Speak("Import-Hinweis", "Es werden Kurse fremder Anbieter über das Internet geladen und dann importiert. " _
           &
           "Hierfür können wir keine Garantie übernehmen. " &
            "Bitte informieren Sie sich bei Ihrem Kursanbieter über Schnittstellen, etc. " &
            "Eine Zwischenablage erfolgt auf der Festplatte. " &
            "Bitte informieren Sie sich auf der Homepage, in welchen Zeitabständen die Updates durchgeführt werden!", True, False, 0)


    End Sub

#End Region


#Region "DB_ISIN_Export ISIN/WKN anlegen"
    Public Function DB_ISIN_Export(ByVal LInt_KennungArt As Integer, ByVal LStr_Datei_Name As String, ByVal LInt_AktienArt_Export As Integer, ByVal Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LSQLServer As SQLDatenbank) As Long
        Dim LLng_Exportzaehler As Integer = 0
        Dim LStr_zuexportierender_Kurname As String = ""

        Dim Lint_SQLSatz_Zaehler As Integer

        '24.01.2019
        '18.01.2019
        Dim LStr_SQL_Select As String = "Select * from AKTIEN order by AKTIE"

        '01.01.2021

        Select Case LInt_KennungArt

            Case 0

                LStr_SQL_Select = "Select * from AKTIEN where KENNNR !='' order by AKTIE"
            Case 1

                LStr_SQL_Select = "Select * from AKTIEN where ISIN !='' order by AKTIE"
            Case 2

                LStr_SQL_Select = "Select * from AKTIEN where TICKER !='' order by AKTIE"
            Case 3

                LStr_SQL_Select = "Select * from AKTIEN where IntradayYahoo !='' order by AKTIE"

        End Select

        Dim kurs_iStammdaten As New List(Of FIMANAktienName)

        kurs_iStammdaten = AktienStamm_Kennungen_laden(LSQLServer)

        ' When no list comes back, no file is written and 0 is returned.
        If kurs_iStammdaten IsNot Nothing Then

            ' VB array bounds are inclusive, so this has Count+1 slots. Exported records are
            ' stored from index 1 upward, so slot 0 and every slot after the last match are still
            ' Nothing when SaveAs receives the array. Example: 5 records with 3 of the chosen
            ' types fill 1 to 3 and leave 0, 4 and 5 empty.
            Dim Array_Kurse(kurs_iStammdaten.Count) As FIMANKursListeExport
            Try


                For Lint_SQLSatz_Zaehler = 0 To kurs_iStammdaten.Count - 1
                    Dim kursExport As New FIMANKursListeExport

                    kursExport.ISIN = Trim(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).ISIN)
                    '05.01.203

                    kursExport.IntradayYahoo = Trim(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).IntradayYahoo)
                    kursExport.WKN = Trim(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).WKN)
                    kursExport.Ticker = Trim(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).TICKER)
                    kursExport.Name = Trim(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).AKTIE)
                    kursExport.AktienArt = ConvertToInteger(kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).AKTIENART)
                    kursExport.Waehrung = kurs_iStammdaten.Item(Lint_SQLSatz_Zaehler).WAEHRUNG




                    Dim LBoo_Kennung_vorhanden As Boolean = True
                    Select Case LInt_KennungArt
                        Case 0
                            LBoo_Kennung_vorhanden = kursExport.WKN <> ""
                        Case 1
                            LBoo_Kennung_vorhanden = kursExport.ISIN <> ""
                        Case 2
                            LBoo_Kennung_vorhanden = kursExport.Ticker <> ""
                        Case 3
                            LBoo_Kennung_vorhanden = kursExport.IntradayYahoo <> ""
                    End Select

                    Dim LeersTringint As New StringInt("00;10;08;09", 0)

                    ' Type filter: AKTIENART is padded to two digits and searched for in the
                    ' semicolon list from the setting. With the default "00;10;08;09", type 8
                    ' becomes "08" and is exported, while type 1 becomes "01" and is skipped. The
                    ' setting is read again for every record.
                    If LBoo_Kennung_vorhanden AndAlso InStr(FIMANSettings.SettingAuslesen("DB_ISIN_Export", LeersTringint, "Aktienarten, die exportiert werden (00=Aktie;01=Fonds;02=Optionen;03=Anleihen;04=Devisen;05=Metalle;06=Münzen;07=Sonstige;08=Statistik;09=Zertifikat;10=Future)", FIMANDatenbank.GSQLServer, True, GMandant).Text, RightS("00" & Trim(kursExport.AktienArt.ToString), 2)) > 0 Then

                        LLng_Exportzaehler = LLng_Exportzaehler + 1

                        Info_Zeile("DEBUG", "Wert-Nr. " & LLng_Exportzaehler.ToString & ": " & kursExport.Name & Space(1) & kursExport.ISIN & " ist exportiert ...", "", True)

                        Array_Kurse(LLng_Exportzaehler) = New FIMANKursListeExport

                        Array_Kurse(LLng_Exportzaehler) = kursExport
                    End If

                Next

                ' Written once, after the loop. An exception inside the loop skips the file, but
                ' the count reached so far is still returned.
                FIMANKursListeExport.SaveAs(QualifyPath(GMandant.Boot_EigeneDateien) & LStr_Datei_Name, Array_Kurse)

            Catch ex As Exception

                '22.01.2019
                '907
                Fehler.Anzeige("ERROR", "DB_ISIN_Export", ex, ex.Message, True, True, False)

            End Try

        End If

        ' Every successful creation in the AktienStamm_anlegen methods above also sets this flag
        ' True, so the count line appears after such a run.
        If GBoo_Internet_ausführliches_Protokoll = True Then

            Hauptprotokoll_anzeigen("ISIN-Export", Protokoll, "Es wurden " & LLng_Exportzaehler.ToString & " Werte exportiert.", 2)

        End If

        Info_Zeile("DEBUG", "WKN/ISIN/Ticker-Export ist beendet", "", True)

        Return LLng_Exportzaehler

    End Function

#End Region

#Region "Optionen_freischalten"

    '22.08.2018
    ''' <summary>
    ''' Optionen_freischalten
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Optionen_freischalten(LBoo_Bildschirm_Anzeige As Boolean, LInt_ImportFenster As ImportFenster)

        ' Runs before any flag below is read.
        Internet_Modul.Optionen_Aktivierung_laden()


        If LBoo_Bildschirm_Anzeige = True Then
            Select Case LInt_ImportFenster
                Case 1

                    If Internet_Modul.GBoo_InternetOnline_Option_Online_Kurse_Aktivierung = True Then
                        ' Aktiviert die Kurse
                        Internet_Updates_MDI.chkOnlineKurse.Enabled = True
                        Internet_Updates_MDI.chkOnlineKurse.Visible = True
                        '  Aktiviert denAbo verwalten Button
                        Internet_Updates_MDI.btnAboVerwalten.Visible = True
                        ' The provider list is emptied here, and
                        ' OnlineKurs_AnbieterOptionen_speichern only writes entries for items
                        ' present in it.
                        Internet_Updates_MDI.lbAnbieterliste.Items.Clear()
                        Internet_Updates_MDI.lbAnbieterliste.Visible = True

                    Else
                        Internet_Updates_MDI.chkOnlineKurse.Enabled = False
                        Internet_Updates_MDI.chkOnlineKurse.Visible = False
                        ' Unchecked as well as hidden, because
                        ' OnlineKurs_AnbieterOptionen_speichern saves chkOnlineKurse.Checked as
                        ' the "Kurse" entry.
                        Internet_Updates_MDI.chkOnlineKurse.Checked = False
                        Internet_Updates_MDI.btnAboVerwalten.Visible = False
                        Internet_Updates_MDI.lbAnbieterliste.Visible = False

                    End If

                Case 2

                    If Internet_Modul.GBoo_InternetOnline_Option_Online_Kurse_Aktivierung = True Then
                    Else

                    End If
            End Select

        End If

        ' Steuert die RadioButtons
        GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(0) = True

        ' Slots 0 and 1 are always switched on with fixed captions. Higher slots get a caption
        ' only when their flag is already True; this method never sets those flags.
        GT_Str_InternetOnline_Text_Anbieter(0) = "Systemdateien aktualisieren"

        GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(1) = True
        GT_Str_InternetOnline_Text_Anbieter(1) = "Tipps und Tricks aktualisieren"


        '11.01.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(11) = True Then GT_Str_InternetOnline_Text_Anbieter(11) = "FIMAN-Kurse importieren"

        '02.02.2023

        '11.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(12) = True Then GT_Str_InternetOnline_Text_Anbieter(12) = "FIMAN-Nachrichten importieren"
        '19.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(13) = True Then GT_Str_InternetOnline_Text_Anbieter(13) = "FIMAN-Termine importieren"
        '20.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(14) = True Then GT_Str_InternetOnline_Text_Anbieter(14) = "VWD-Nachrichten importieren"
        '20.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(15) = True Then

        End If

        '31.12.2022
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(16) = True Then GT_Str_InternetOnline_Text_Anbieter(16) = "Internet-Direkt-Update (Nachrichten) durchführen"

        '08.01.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(18) = True Then GT_Str_InternetOnline_Text_Anbieter(18) = "Kurslisten-Download"
        '20.02.2023

        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(19) = True Then

            GT_Str_InternetOnline_Text_Anbieter(19) = "Kurslisten-Download von Aktien.Boerse.de"
        End If

        '11.02.2023
        '13.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(22) = True Then GT_Str_InternetOnline_Text_Anbieter(22) = "FIMAN-Nachrichten importieren, V2"
        '01.06.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(23) = True Then GT_Str_InternetOnline_Text_Anbieter(23) = "FIMAN-AktienStammdaten anlegen V1"
        '30.01.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(24) = True Then GT_Str_InternetOnline_Text_Anbieter(24) = "FIMAN-AktienVotum importieren V1"


        '29.01.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(25) = True Then GT_Str_InternetOnline_Text_Anbieter(25) = "FIMAN-AktienKurse importieren V1"

        '09.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(26) = True Then GT_Str_InternetOnline_Text_Anbieter(26) = "FIMAN-Settings importieren V1"

        '02.06.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(27) = True Then GT_Str_InternetOnline_Text_Anbieter(27) = "Bankleitzahlen importieren"

        '15.01.2024
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(28) = True Then GT_Str_InternetOnline_Text_Anbieter(28) = "Datenbank indizieren"

        '18.01.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(30) = True Then GT_Str_InternetOnline_Text_Anbieter(30) = "Nachrichten-Download von adhoc-infos.de"


        '08.08.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(32) = True Then GT_Str_InternetOnline_Text_Anbieter(32) = "Kurslisten-Download von Finanzpartner.de"
        '03.01.2023
        '22.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(33) = True Then GT_Str_InternetOnline_Text_Anbieter(33) = "Kurslisten-Download von Finanznachrichten.de"
        '07.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(34) = True Then GT_Str_InternetOnline_Text_Anbieter(34) = "Kurslisten-Download von Boerse-Frankfurt.de"
        '12.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(35) = True Then GT_Str_InternetOnline_Text_Anbieter(35) = "Kurslisten-Download von MSCI.com"

        '14.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(36) = True Then GT_Str_InternetOnline_Text_Anbieter(36) = "Indexe von Ariva.de"

        '15.02.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(37) = True Then GT_Str_InternetOnline_Text_Anbieter(37) = "Kurse von Onvista.de"
        '13.04.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(38) = True Then GT_Str_InternetOnline_Text_Anbieter(38) = "FIMAN-Maerkte V1"
        '15.06.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(39) = True Then GT_Str_InternetOnline_Text_Anbieter(39) = "Kurse von Finanzen.net"

        '27.08.2023
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(40) = True Then GT_Str_InternetOnline_Text_Anbieter(40) = "FIMAN-Dividende"

        '01.02.2024
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(41) = True Then GT_Str_InternetOnline_Text_Anbieter(41) = "Wiki-Einträge"
        '14.02.2024
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(42) = True Then GT_Str_InternetOnline_Text_Anbieter(42) = "RSS-Feeds"

        '17.04.2024
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(43) = True Then GT_Str_InternetOnline_Text_Anbieter(43) = "Marketstack"


        '01.04.2025
        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(44) = True Then GT_Str_InternetOnline_Text_Anbieter(44) = "Leeway"

        '21.04.2025

        If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(45) = True Then GT_Str_InternetOnline_Text_Anbieter(45) = "WaehrungsanbieterECB"


    End Sub

#End Region


#Region "OnlineKurs_Anbieter und Opinonenspeichern"

    ''' <summary>
    ''' OnlineKurs_AnbieterOptionenspeichern
    ''' </summary>
    ''' <param name="lbAnbieterliste">ListBox.</param>
    ''' <param name="chkOnlineKurse">CheckBox.</param>
    ''' <param name="chkUebernahmeInStammdaten">CheckBox.</param>
    ''' <param name="chkKurseUeberschreiben">CheckBox.</param>
    ''' <param name="chkFtpStart">CheckBox.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub OnlineKurs_AnbieterOptionen_speichern(ByVal lbAnbieterliste As ListBox, ByVal chkOnlineKurse As CheckBox, ByVal chkUebernahmeInStammdaten As CheckBox, ByVal chkKurseUeberschreiben As CheckBox, ByVal chkFtpStart As CheckBox)

        ' An exception stops the remaining writes, but entries already written stay in the INI
        ' file.
        Try

            Dim intValue As Integer
            Dim strValue As String
            Dim Lint_Priorität As Integer


            For Lint_Priorität = 0 To lbAnbieterliste.Items.Count

                ' The loop runs one pass past the last index, and this guard turns that pass into
                ' a no-op.
                If Lint_Priorität < lbAnbieterliste.Items.Count Then

                    ' The item's display text is the INI key, so renaming a provider writes a new
                    ' key and leaves the old one in place.
                    strValue = lbAnbieterliste.Items(Lint_Priorität).ToString

                    ' Every listed provider is written explicitly: True when selected, False
                    ' otherwise. Providers not in the list keep their stored values.
                    If lbAnbieterliste.GetSelected(Lint_Priorität) = True Then

                        intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Online_Update", strValue, True, 2)

                    Else
                        intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Online_Update", strValue, False, 2)


                    End If
                Else

                End If

            Next

            '29.11.2010
            intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Online_Update", "Kurse", chkOnlineKurse.Checked, 2)

            intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Aktien", "M2UEB", chkUebernahmeInStammdaten.Checked, 2)

            'Kurse überschreiben, alle Daten überprüfen und gegebenfalls überschreiben
            intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Aktien", "Kurse_ueberschreiben", chkKurseUeberschreiben.Checked, 0)

            intValue = INIFile.Schreiben(INI.INI_Mandanten_Namen & "Aktien", "Ftp_Start", chkFtpStart.Checked, 0)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OnlineKurs_Optionen_speichern", ex, ex.Message, True, True, False)
        End Try


    End Sub
#End Region


End Module
