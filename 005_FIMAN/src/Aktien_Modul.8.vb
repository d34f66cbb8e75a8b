Imports System.Collections.Generic
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.Constants
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports System.Data.SqlClient.SqlDataReader
Imports FIMANFassade.FIMANFassade
Imports ObteNix.ObteNix
Imports FIMANHelper.HelperModul
Imports FIMAN_PrintListViewVB.PrintListView
Imports FIMANHelper.Help
Imports WelbeMex.ControlMove
Imports FIMAN_Bankleitzahlen.Bankleitzahlen
Imports Microsoft.Web.WebView2.WinForms
Imports BankingApplicationComponents_NET
Imports FIMANKonstante.FIMANKonstante

Partial Module Aktien_Modul

#Region "**** BlockComment Vorspann Modulname, Version, ... ***************************************"
    '						### FIMAN ###
    '					     Modulname:		   	Aktien_Modul
    '                        Beschreibung:			Es werden alle Prozesse für die Programmteile "Aktien, 
    '                                                       Fonds, Kurse, Anleihen und Wertpapiere  verwalten" 
    '                                                       zusammengefasst.
    '------------------------------------------------------------------------------------------------------------------ 
#End Region

#Region "Globale Parameter"

#End Region

    ''' <summary>
    ''' Reads the download setting of every unlocked provider (indexes 0 to 45) into
    ''' GT_GBoo_InternetOnline_OptionDownload_Anbieter. Only when LBoo_Darstellen is set does it
    ''' also fill and mark the provider list in the update window, and that happens only for the
    ''' KursWert window.
    ''' </summary>
    Sub OnlineKurs_AnbieterOptionen_laden(LBoo_Darstellen As Boolean, LInt_ImportFenster As ImportFenster)

        '--- lädt die Einstellungen für den Import von den Online-Kursen
        Try
            'Übergabe an Updateformular
            For li As Integer = 0 To 45
                Dim LStr_Inhalt As String
                Dim LBoo_Inhalt As Boolean

                If GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(li) Then

                    LStr_Inhalt = GT_Str_InternetOnline_Text_Anbieter(li)

                    ' Provider 10 is the only one whose setting defaults to off when the INI has
                    ' no entry; all other unlocked providers default to on.
                    If li = 10 Then
                        LBoo_Inhalt = INIFile.Auslesen(INI_Mandanten_Namen() & "Online_Update", LStr_Inhalt, False, 2)
                    Else
                        LBoo_Inhalt = INIFile.Auslesen(INI_Mandanten_Namen() & "Online_Update", LStr_Inhalt, True, 2)
                    End If

                    ' This is stored for every unlocked provider whether or not the list is shown.
                    GT_GBoo_InternetOnline_OptionDownload_Anbieter(li) = LBoo_Inhalt  'übergibt den Zustand die checked-Eigenschaft in der ListBox

                    If LBoo_Darstellen Then
                        Select Case LInt_ImportFenster
                            Case ImportFenster.KursWert
                                ' Entries with empty text are not added, so a position in
                                ' lbAnbieterliste does not match the provider index li.
                                If GT_Str_InternetOnline_Text_Anbieter(li) <> Nothing Then
                                    Internet_Updates_MDI.lbAnbieterliste.Items.Add(GT_Str_InternetOnline_Text_Anbieter(li))
                                End If
                            Case ImportFenster.Steuer
                        End Select
                    End If

                End If

            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OnlineKurs_Optionen_laden_Anbieter", ex, ex.Message, True, True, False)
        End Try

        ' This block runs even if the loading loop above failed, so the list is marked from
        ' whatever entries were added before the error.
        Try
            'Übergabe an Updateformular
            If LBoo_Darstellen Then
                Select Case LInt_ImportFenster
                    Case ImportFenster.KursWert
                        Dim li As Integer = 0

                        For li = 0 To Internet_Updates_MDI.lbAnbieterliste.Items.Count
                            ' The loop goes one past the last item; this guard keeps that final
                            ' pass from indexing the list.
                            If li < Internet_Updates_MDI.lbAnbieterliste.Items.Count Then
                                Dim LStr_Inhalt As String
                                Dim LBoo_Inhalt As Boolean

                                Internet_Updates_MDI.lbAnbieterliste.SelectedIndex = li

                                ' Because list positions and provider indexes differ, the setting
                                ' is looked up again by the displayed text rather than by li.
                                LStr_Inhalt = Internet_Updates_MDI.lbAnbieterliste.Items(li).ToString
                                LBoo_Inhalt = INIFile.Auslesen(INI_Mandanten_Namen() & "Online_Update", LStr_Inhalt, LStr_Inhalt <> GT_Str_InternetOnline_Text_Anbieter(10), 2)

                                Internet_Updates_MDI.lbAnbieterliste.SetSelected(li, LBoo_Inhalt)
                            End If
                        Next

                    Case ImportFenster.Steuer
                End Select
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OnlineKurs_Optionen_laden_Darstellen", ex, ex.Message, True, True, False)
        End Try

    End Sub
    ''' <summary>
    ''' Saves a default DAX chart in the database and appends it to the given list only if the save
    ''' succeeds. The same list object is returned.
    ''' </summary>
    Function Intraday_KursCharts_Standard(KursCharts As List(Of FIMANKursCharts)) As List(Of FIMANKursCharts)

        Dim AktienChart As New FIMANKursCharts

        AktienChart.Name = "DAX 30"
        AktienChart.WKN = "846900"
        AktienChart.AUTOSTART = True
        AktienChart.VORDERGRUND = True
        AktienChart.UPDATEVARIANTE = 0
        AktienChart.DAUER_TAGE = 90
        AktienChart.Intraday = 0
        AktienChart.KOORD_X = 0
        AktienChart.KOORD_Y = 0

        If AktienChart.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            KursCharts.Add(AktienChart)
        End If

        Return KursCharts
    End Function

    ''' <summary>
    ''' The KursCharts passed in is replaced by the result of ReadListe. If that list is empty, a
    ''' single unsaved default DAX entry is added instead. An error is reported and the list is
    ''' returned as it stands.
    ''' </summary>
    Function KursFavoriten_laden(LInt_Kategorie As Integer, LInt_Art As Integer, KursCharts As List(Of FIMANKursCharts)) As List(Of FIMANKursCharts)

        KursCharts = FIMANKursCharts.ReadListe(LInt_Kategorie, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Try
            If KursCharts.Count > 0 Then

            Else
                KursCharts = Intraday_Kursliste_Standard(KursCharts)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Modul:KursFavoriten_laden", ex, ex.Message, True, True, False)
        End Try

        Return KursCharts

    End Function

    Sub NeueWerte_Listen_laden()

        Try
            FIMANParameter.GKla_IntradayKurse_NeueWerte_Inhalt = FIMANAktienName.ReadListeNeueWerte(20, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Modul:NeueWerte_Listen_laden", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 2 only if all six favourite list counts loaded, otherwise 0. The list contents are
    ''' loaded afterwards either way, and a failure there does not change the result.
    ''' </summary>
    Function Intraday_Listen_laden() As Integer

        '--- laden der Elemente (anzahl und Inhalt) in die Klassen  
        Dim LInt_Fehler As Integer = 0

        '--- Favoritenlisten: Anzahl der Elemente laden
        Try
            ' One count for each of the six favourite lists, numbered 0 to 5.
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(0) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(0, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(1) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(1, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(2) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(2, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(3) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(3, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(4) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(4, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(5) = FIMAN.KursWert.Intraday_Listen_MengenAbfrage(5, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            LInt_Fehler = 2

        Catch ex As Exception
            LInt_Fehler = 0
            Fehler.Anzeige("ERROR", "Aktien_Modul:Intraday_Listen_laden", ex, ex.Message, True, True, False)
        End Try

        Try
            ' The contents are loaded first and then refreshed; the refresh works on the loaded
            ' list.
            FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt = FIMAN.KursWert.LoadFrom(FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt = FIMAN.Aktien_BoerseHeute_Modul.Intraday_Listen_aktualisieren(FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Intraday_Listen_laden2", ex, ex.Message, True, True, False)
        End Try

        Return LInt_Fehler

    End Function

    ''' <summary>
    ''' Unlike Intraday_KursCharts_Standard, this entry is never saved, has no WKN and does not
    ''' autostart. It is only added to the list in memory.
    ''' </summary>
    Function Intraday_Kursliste_Standard(KursCharts As List(Of FIMANKursCharts)) As List(Of FIMANKursCharts)

        Dim AktienChart As New FIMANKursCharts

        AktienChart.Name = "DAX 30"
        AktienChart.AUTOSTART = False
        AktienChart.VORDERGRUND = True
        AktienChart.UPDATEVARIANTE = 0

        KursCharts.Add(AktienChart)

        Return KursCharts
    End Function

    Sub DauerSparen_Speichern(LStr_Pfad As String)

        Dim LInt_Index As Integer
        Dim LInt_Anz As Integer
        Dim LInt_FileNum As Integer
        Dim LBoo_Gesperrt As Boolean = False

        LInt_FileNum = FreeFile()
        Try
            FileClose(LInt_FileNum)
            ' OpenMode.Output replaces any existing DAUERSPA.ADS, so every save writes the full
            ' list anew.
            FileOpen(LInt_FileNum, QualifyPath(LStr_Pfad) & "DAUERSPA.ADS", OpenMode.Output, OpenAccess.Write)
            ' The whole file stays locked while the plans are written, and it is unlocked and
            ' closed in Finally.
            Lock(LInt_FileNum)
            LBoo_Gesperrt = True

            ' File layout: a version line, a count line, then exactly 11 lines per plan in the
            ' order below. A reader must use the same order and must read count + 1 records.
            PrintLine(LInt_FileNum, "SPAREN02")                                                 'Version
            PrintLine(LInt_FileNum, GInt_Aktien_DauerSparen_Anzahl)                             'Anzahl

            LInt_Anz = GInt_Aktien_DauerSparen_Anzahl
            ' The loop runs from 0 to the count inclusive, so it writes
            ' GInt_Aktien_DauerSparen_Anzahl + 1 plans and T_Aktien_DauerSparen must reach at
            ' least that index. For example, a count of 2 writes plans 0, 1 and 2, which is 2
            ' header lines plus 3 × 11 lines, 35 lines in all.
            For LInt_Index = 0 To LInt_Anz
                PrintLine(LInt_FileNum, T_Aktien_DauerSparen(LInt_Index).NAME)
                PrintLine(LInt_FileNum, T_Aktien_DauerSparen(LInt_Index).AKTIE)
                ' Str always writes a period as the decimal separator and puts a leading space
                ' before non-negative numbers, so these amounts do not depend on the culture. The
                ' date and Zeitraum lines use ToString and do follow the current culture.
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).SPAR_BETRAG))
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).SPAR_STUECK))
                PrintLine(LInt_FileNum, T_Aktien_DauerSparen(LInt_Index).DATUM_BEGINN.ToString)
                PrintLine(LInt_FileNum, T_Aktien_DauerSparen(LInt_Index).Zeitraum.ToString)
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).EK_CLEARING))
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).EK_COURTAGE))
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).EK_PAUSCH))
                PrintLine(LInt_FileNum, Str(T_Aktien_DauerSparen(LInt_Index).EK_PROZENT))
                PrintLine(LInt_FileNum, T_Aktien_DauerSparen(LInt_Index).Waehrung)
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "DauerSparen_Speichern", ex, ex.Message, True, True, False)
        Finally
            If LBoo_Gesperrt Then Unlock(LInt_FileNum)
            FileClose(LInt_FileNum)
        End Try

    End Sub
    ''' <summary>
    ''' Settings are kept in a section prefixed "Mandant-&lt;name&gt;-" when a mandant name is set,
    ''' and in the plain section otherwise. The number of days defaults to 3 and is capped at 365,
    ''' with no lower bound.
    ''' </summary>
    Sub Parameter_IntradayNews_laden()
        Dim LStr_Mandant As String

        If GStr_Mandant_Name <> "" Then
            LStr_Mandant = "Mandant-" + GStr_Mandant_Name + "-"
        Else
            LStr_Mandant = ""
        End If

        GInt_IntradayNews_Maximum_Anzeige = INIFile.Auslesen(LStr_Mandant & "Aktien", "IntradayNews_Maximum_Anzeige", 3, 2)
        If GInt_IntradayNews_Maximum_Anzeige > 365 Then GInt_IntradayNews_Maximum_Anzeige = 365

    End Sub
    ''' <summary>
    ''' The next news file value is read from the shared "Internet" section without the mandant
    ''' prefix. All other values here are per mandant.
    ''' </summary>
    Sub Parameter_AktienNews_laden()
        Dim LStr_Mandant As String

        If GStr_Mandant_Name <> "" Then
            LStr_Mandant = "Mandant-" + GStr_Mandant_Name + "-"
        Else
            LStr_Mandant = ""
        End If
        Internet_Modul.GStr_Internet_News_nächste_Datei_DB = INIFile.Auslesen("Internet", "Internet_News_nächste_Datei", "20000001", 1)
        GBoo_IntradayNewsSeite_Anzeigen = INIFile.Auslesen(LStr_Mandant & "Aktien", "IntradayNewsSeite_Anzeigen", False, 2)
        ' This call applies the 365-day cap to the value read here as well.
        Parameter_IntradayNews_laden()
        GInt_autom_Update_aufEinenBlick_Zeit = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Zeit", 10, 2)
        GBoo_autom_Update_aufEinenBlick_allgemein = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_allgemein", False, 2)
        GBoo_autom_Update_aufEinenBlick_Depotverwaltung = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Depotverwaltung", False, 2)
        GBoo_autom_Update_aufEinenBlick_Nachrichten = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Nachrichten", False, 2)
        GBoo_autom_Update_aufEinenBlick_Chart = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Chart", False, 2)
        GBoo_autom_Update_KursFavoriten_allgemein = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_KursFavoriten_allgemein", False, 2)
        GBoo_autom_Update_KursFavoriten_Kurslisten = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Kurslisten", False, 2)
        GBoo_autom_Update_KursFavoriten_Nachrichten = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Nachrichten", False, 2)
        GBoo_autom_Update_KursFavoriten_Charts = INIFile.Auslesen(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Charts", False, 2)
        GBoo_DarstellungNews = INIFile.Auslesen(LStr_Mandant & "Aktien", "DarstellungNews", False, 2)


    End Sub

    ''' <summary>
    ''' Builds one NEWS query from the filters and fills LvNews, unread items in italic. It returns
    ''' the number of unread items shown. A non-empty search term overrides the day, today and
    ''' category filters.
    ''' </summary>
    Function News_auflisten(LSQLServer As SQLDatenbank, LvNews As ListView, LStr_Kategorie As String, LBoo_Kategorien_filtern As Boolean, LBoo_heute As Boolean, LInt_Tag_ab_heute As Integer,
                            LvFehler As ListView, Optional LStr_Suchbegriff As String = "", Optional LDou_Datum_von As Double = 0, Optional LDou_Datum_bis As Double = 0) As Integer

        Dim LDou_Darstellung As Double
        Dim LBoo_News_Uhrzeit_darstellen As Boolean = True
        Dim LDou_Datum As Double
        Dim LDou_Datum_heute As Double
        Dim LStr_Titel As String
        Dim LStr_Anbieter As String
        Dim LDou_Datum_Referenz As Double
        Dim Lvit As ListViewItem
        Dim LFnt_Bitalic As Font = Nothing
        Dim LFnt_Nitalic As Font = Nothing
        Dim LStr_Sortierbefehl As String = ""
        Dim LInt_News_ungelesen As Integer = 0

        Try
            LvNews.Items.Clear()
            ' The font size is passed through the size check before any font is created from it.
            GStr_SchriftListen_Nachrichten.SIZE = FIMANFarben.SchriftGroessenpruefung(GStr_SchriftListen_Nachrichten.SIZE)
            LFnt_Bitalic = New Font(GStr_SchriftListen_Nachrichten.FONT, GStr_SchriftListen_Nachrichten.SIZE, FontStyle.Italic)
            LFnt_Nitalic = New Font(GStr_SchriftListen_Nachrichten.FONT, GStr_SchriftListen_Nachrichten.SIZE, FontStyle.Regular)

            'Überschrift Liste updaten (Kategorie)
            Info_Zeile("INFO", "Nachrichten auflisten", "", False)

            Parameter_IntradayNews_laden()

            ' Missing bounds default to the last GInt_IntradayNews_Maximum_Anzeige days up to now,
            ' as loaded just above.
            If LDou_Datum_von = 0 Then
                LDou_Datum_von = Now.ToOADate - GInt_IntradayNews_Maximum_Anzeige
            End If
            If LDou_Datum_bis = 0 Then
                LDou_Datum_bis = Now.ToOADate
            End If

            If LBoo_Kategorien_filtern = False Then LStr_Kategorie = ""

            Parameter_AktienNews_laden()

            ' This leaves before OKON is called, so no OKOFF is owed here, and the result is 0.
            If GBoo_Datenbank_geoeffnet = False Then
                Info_Zeile("DEBUG", "--- Aktien_Modul:AKTIEN_Datenbank_oeffnen/News_auflisten2 ---", "", False)
                LSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
                If GBoo_Datenbank_geoeffnet = False Then Exit Function
            End If
            OKON()

            LDou_Datum_Referenz = 0
            ' Today at midnight as a whole OLE Automation day number. Dates in the queries are
            ' compared as these numbers, with the time as the fraction.
            LDou_Datum_heute = DateValue(Strings.Format(Now, "dd.MM.yyyy")).ToOADate

            If LStr_Suchbegriff = "" Then
                If LBoo_Kategorien_filtern = False Then
                    If LBoo_heute = False Then
                        If LInt_Tag_ab_heute > 0 Then
                            ' Covers one whole day counted back from today. For example, with
                            ' today = 45000 and LInt_Tag_ab_heute = 2, this gives DATUM >= 44998
                            ' and DATUM <= 44999.
                            LStr_Sortierbefehl = "select * from NEWS where " &
                                               "DATUM>=" & Str(LDou_Datum_heute - LInt_Tag_ab_heute) & " AND " &
                                               "DATUM<=" & Str(LDou_Datum_heute - LInt_Tag_ab_heute + 1) & " " &
                                               "order by DATUM DESC"
                        Else
                            If LDou_Datum_bis <> 0 And LDou_Datum_von <> 0 Then
                                ' Adding 1 to the upper bound extends the range by one day past
                                ' LDou_Datum_bis.
                                LStr_Sortierbefehl = "Select * from NEWS where DATUM>=" & Str(LDou_Datum_von) & " AND DATUM<=" & Str(LDou_Datum_bis + 1) & " order by DATUM DESC"
                            Else
                                LStr_Sortierbefehl = "select * from NEWS where " &
                                                   "DATUM>=" & Str(LDou_Datum_heute - GInt_IntradayNews_Maximum_Anzeige) & " " &
                                                   "order by DATUM DESC"
                            End If
                        End If
                    Else
                        LStr_Sortierbefehl = "select * from NEWS where " &
                                           "DATUM>=" & Str(LDou_Datum_heute) & " " &
                                           "order by DATUM DESC"
                    End If
                Else
                    If LBoo_heute = False Then

                        If LInt_Tag_ab_heute > 0 Then
                            LStr_Sortierbefehl = "Select * from NEWS " &
                                               "where WKN like '%" & LStr_Kategorie & "%' " &
                                               "order by DATUM DESC"
                        Else
                            LStr_Sortierbefehl = "Select * from NEWS " &
                                               "where WKN like '%" & LStr_Kategorie & "%' and " &
                                               "DATUM>=" & Str(LDou_Datum_von) & " AND " &
                                               "DATUM<=" & Str(LDou_Datum_bis) & " " &
                                               "order by DATUM DESC"
                        End If
                    Else
                        LStr_Sortierbefehl = "Select * from NEWS where WKN like '%" & LStr_Kategorie & "%' and DATUM>=" & Str(LDou_Datum_heute) & " order by DATUM DESC"
                    End If
                End If
            Else
                ' Single quotes are doubled so a search term that contains an apostrophe stays
                ' inside the LIKE literal. This upper bound has no +1, unlike the date-only query.
                LStr_Sortierbefehl = "Select * from NEWS where " &
                                   "NACHRICHT like '%" & Replace(LStr_Suchbegriff, "'", "''") & "%' AND " &
                                   "DATUM>=" & Str(LDou_Datum_von) & " AND " &
                                   "DATUM<=" & Str(LDou_Datum_bis) & " " &
                                   "order by DATUM DESC"
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "News_auflisten", ex, ex.Message, True, True, False)
        End Try

        ' This sits outside the Try, so an exception from ReadListe is not caught here, and it
        ' runs with whatever command was built even if building it failed.
        Dim LKla_News As List(Of FIMANNews) = FIMANNews.ReadListe(LSQLServer, FIMANMandant.GMandant, LStr_Sortierbefehl)
        If LKla_News.Count > 0 Then
            For Each LOkon As FIMANNews In LKla_News
                LStr_Titel = ""
                LStr_Anbieter = ""
                LDou_Datum = LOkon.Datum

                Select Case GBoo_AktienNews_UhrzeitDarstellen
                    Case False
                        LStr_Titel = HTML_darstellen_ohneTags(LOkon.Titel)
                        LStr_Anbieter = HTML_darstellen_ohneTags(LOkon.Anbieter)

                    ' LBoo_News_Uhrzeit_darstellen is always True, so this case is the True branch
                    ' of the flag.
                    Case LBoo_News_Uhrzeit_darstellen
                        Dim LStr_News_Datum As String = ""
                        ' If the cleaned title begins with 10 characters that parse as a date in
                        ' the current culture, the title already shows its date. Otherwise the
                        ' stored DATUM is put in front as "dd.MM. HH:mm".
                        If Len(HTML_darstellen_ohneTags(LOkon.Titel)) > 10 Then
                            LStr_News_Datum = HTML_darstellen_ohneTags(LOkon.Titel).Substring(0, 10)
                        End If

                        Dim LDat_News_Datum As Date
                        If Date.TryParse(LStr_News_Datum, LDat_News_Datum) = False Then
                            LStr_Titel = Strings.Format(Date.FromOADate(LDou_Datum), "dd.MM. HH:mm") + " " + HTML_darstellen_ohneTags(LOkon.Titel)
                        Else
                            LStr_Titel = HTML_darstellen_ohneTags(LOkon.Titel)
                        End If
                        LStr_Anbieter = HTML_darstellen_ohneTags(LOkon.Anbieter)
                End Select

                Lvit = New ListViewItem(LStr_Titel)
                Lvit.SubItems.Add(LStr_Anbieter)
                ' The news number is kept in Tag so a selected row can be traced back to its
                ' record.
                Lvit.Tag = LOkon.Nr

                If LOkon.Gelesen = False Then
                    LInt_News_ungelesen += 1
                    Lvit.Font = LFnt_Bitalic
                Else
                    Lvit.Font = LFnt_Nitalic
                End If

                Lvit.ToolTipText = LStr_Titel
                LvNews.Items.Add(Lvit)
                LDou_Darstellung += 1

                ' The limit is checked after the row has been added. OKOFF is called before
                ' leaving so it pairs with the OKON above, and a limit of 0 also shows a message.
                If LDou_Darstellung > GDou_max_Darstellung_Aktien Then
                    If GDou_max_Darstellung_Aktien = 0 Then Fehler.Meldung_keineDarstellung_Aktienwerte()
                    OKOFF()
                    Return LInt_News_ungelesen
                End If
            Next
        End If

        OKOFF()
        Return LInt_News_ungelesen
    End Function
    ''' <summary>
    ''' Switches the selected row to the regular font and saves the read flag. The flag is set on
    ''' GT_AktienNews_Daten, which must already hold the selected news, and it is saved even when no
    ''' row is selected.
    ''' </summary>
    Sub News_gelesen_markieren(LvNews As ListView)
        Dim LInt_Zeile As Integer
        GStr_SchriftListen_Nachrichten.SIZE = FIMANFarben.SchriftGroessenpruefung(GStr_SchriftListen_Nachrichten.SIZE)
        Dim LFnt_Bitalic As Font = New Font(GStr_SchriftListen_Nachrichten.FONT, GStr_SchriftListen_Nachrichten.SIZE, FontStyle.Italic)
        Dim LFnt_Nitalic As Font = New Font(GStr_SchriftListen_Nachrichten.FONT, GStr_SchriftListen_Nachrichten.SIZE, FontStyle.Regular)

        '--- Gitter farblich markieren
        LInt_Zeile = Get_Zeile(LvNews)

        If LvNews.SelectedItems.Count > 0 Then
            LvNews.Items(LInt_Zeile).Font = LFnt_Nitalic
        End If

        '--- Gelesen-Markierung sichern
        GT_AktienNews_Daten.Gelesen = True
        If AktienNews_gelesen(FIMANDatenbank.GSQLServer) = False Then Info_Zeile("ERROR", "Die Gelesen-Markierung konnte nicht gesichert werden", "", False)

    End Sub

    ''' <summary>
    ''' Writes the same sections and keys that Parameter_AktienNews_laden reads, so both must change
    ''' together.
    ''' </summary>
    Sub Parameter_AktienNews_speichern()

        Dim LStr_Mandant As String
        Dim LInt_INIFile As Integer

        If GStr_Mandant_Name <> "" Then
            LStr_Mandant = "Mandant-" + GStr_Mandant_Name + "-"
        Else
            LStr_Mandant = ""
        End If

        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Aktien", "IntradayNewsSeite_Anzeigen", GBoo_IntradayNewsSeite_Anzeigen, 2)

        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Aktien", "IntradayNews_Maximum_Anzeige", GInt_IntradayNews_Maximum_Anzeige, 2)

        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Zeit", GInt_autom_Update_aufEinenBlick_Zeit, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_allgemein", GBoo_autom_Update_aufEinenBlick_allgemein, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Depotverwaltung", GBoo_autom_Update_aufEinenBlick_Depotverwaltung, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Nachrichten", GBoo_autom_Update_aufEinenBlick_Nachrichten, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_aufEinenBlick_Chart", GBoo_autom_Update_aufEinenBlick_Chart, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_KursFavoriten_allgemein", GBoo_autom_Update_KursFavoriten_allgemein, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Kurslisten", GBoo_autom_Update_KursFavoriten_Kurslisten, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Nachrichten", GBoo_autom_Update_KursFavoriten_Nachrichten, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Update", "autom_Update_KursFavoriten_Charts", GBoo_autom_Update_KursFavoriten_Charts, 2)
        LInt_INIFile = INIFile.Schreiben(LStr_Mandant & "Aktien", "DarstellungNews", GBoo_DarstellungNews, 2)
    End Sub

    ''' <summary>
    ''' Dispatches one news menu command. Values that are not listed do nothing.
    ''' </summary>
    Sub News_Ribbon_Auswertung(LvGitter_ImportListe As ListView, Protokoll As FIMANProtokoll, LBoo_Kurse_ueberschreiben As Boolean, LAus_Menue_Nummer As Auswahl, Browser As WebBrowser, BtnAbbrechen As Button)

        Select Case LAus_Menue_Nummer
            '***************************
            ' News
            '***************************
            Case Auswahl.Aktien_Modul_beenden
                AktienNews_verwalten.Modul_beenden()

            Case Auswahl.News_auflisten_Abfrage
                AktienNews_verwalten.News_auflisten_Abfrage(FIMANDatenbank.GSQLServer)

            Case Auswahl.News_neu
                AktienNews_verwalten.News_neu()

            Case Auswahl.News_wird_abgerufen
                Noch_Nicht("News werden autom. importiert, für eine Aktie/Fonds kann in der Kursverwaltung News hinzugefügt werden")

            Case Auswahl.News_aendern
                AktienNews_verwalten.News_aendern()

            Case Auswahl.News_loeschen
                AktienNews_verwalten.News_loeschen()

            Case Auswahl.News_Einstellungen
                Einstellungen_Nachrichten.Show()

            Case Auswahl.News_aufrufen
                GBoo_Internet_Updates_Aufruf_Automatik = False

                Hauptprotokoll_anzeigen("DEBUG", Protokoll, "DEBUG-News_Ribbon_Auswertung.", AgentenSpeakIcons.Information)
                Dim LPB As Progressbar_OnVista
                LPB.Pb_ProgressBar = New ProgressBar
                LPB.Lbl_InfoText = New Label
                LPB.Lbl_Pfad_Anzeige = New Label

                Internet_Updates_aufrufen(AufrufArt.Fenster, Browser, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, False, FIMANDatenbank.GSQLServer, False, BtnAbbrechen, LPB)

            Case Auswahl.News_suchen
                AktienNews_verwalten.News_suchen()

            Case Auswahl.Hilfe_Assistent_Dialog
                KI.Chat_Eingabe("einstellungen")

            Case Auswahl.Drucken
                Noch_Nicht("Die News können noch nicht gedruckt werden")

            Case Auswahl.Hilfe_Offline_Hilfe
                AktienNews_verwalten.Offline_Hilfe_anzeigen()

            Case Auswahl.Hilfe_Hilfeassistent
                AktienNews_verwalten.Hilfe_Assistent()

        End Select

    End Sub

    ''' <summary>
    ''' Import paths are written to the shared "Intraday" section without a mandant prefix, so all
    ''' mandants use the same paths.
    ''' </summary>
    Sub Parameter_Intraday_AktienBoerseDe_Pfad_speichern(LStr_Pfad As String)

        Dim LInt_INIFile As Integer
        LInt_INIFile = INIFile.Schreiben("Intraday", "AktienBoerseDe_Pfad", LStr_Pfad, 1)
    End Sub
    Sub Parameter_Intraday_FinanzpartnerDe_Pfad_speichern(LStr_Pfad As String)

        Dim LInt_INIFile As Integer
        LInt_INIFile = INIFile.Schreiben("Intraday", "FinanzpartnerDe_Pfad", LStr_Pfad, 1)
    End Sub

    Sub Parameter_Intraday_MsciCom_Pfad_speichern(LStr_Pfad As String)
        Dim LInt_INIFile As Integer
        LInt_INIFile = INIFile.Schreiben("Intraday", "MsciCom_Pfad", LStr_Pfad, 1)
    End Sub

    Sub Parameter_Intraday_NtvDe_Pfad_speichern(LStr_Pfad As String)
        Dim LInt_INIFile As Integer
        LInt_INIFile = INIFile.Schreiben("Intraday", "n-tv.de_Pfad", LStr_Pfad, 1)
    End Sub

    Sub Parameter_Intraday_WaehrungsanbieterECB_Pfad_speichern(LStr_Pfad As String, LStr_Link As String, LStr_WaehrungHinten As String, LStr_WaehrungVorne As String, LBoo_MailFehler As Boolean)
        Dim LInt_INIFile As Integer
        LInt_INIFile = INIFile.Schreiben("Intraday", "WaehrungsanbieterECB_Pfad", LStr_Pfad, 1)
        LInt_INIFile = INIFile.Schreiben("Intraday", "WaehrungsanbieterECBLink", LStr_Link, 1)
        LInt_INIFile = INIFile.Schreiben("Intraday", "WaehrungsanbieterECBWaehrungHinten", LStr_WaehrungHinten, 1)
        LInt_INIFile = INIFile.Schreiben("Intraday", "WaehrungsanbieterECBWaehrungVorne", LStr_WaehrungVorne, 1)
        LInt_INIFile = INIFile.Schreiben("Intraday", "WaehrungsanbieterECB_MailFehler", LBoo_MailFehler, 1)
    End Sub

    Function Parameter_Intraday_AktienBoerseDe_Pfad_laden() As String

        ' The default is the qualified Boot_EigeneDateien path of the current mandant.
        Dim LStr_Pfad As String = INIFile.Auslesen("Intraday", "AktienBoerseDe_Pfad", QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad

    End Function

    Function Parameter_Intraday_FinanzpartnerDe_Pfad_laden() As String

        Dim LStr_Pfad As String = INIFile.Auslesen("Intraday", "FinanzpartnerDe_Pfad", QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad

    End Function

End Module
