Imports FIMANHelper.Help
Imports FIMANHelper.Fehler
Imports FIMANHelper.HelperModul
Imports System.Data.SqlClient
Imports FIMANFassade.DB_allg_Modul
Imports FIMANHelper

''' <summary>
''' The routines here exchange data through global fields (GT_..., GInt_...) and VB file numbers
''' from FreeFile. Most of them catch exceptions, report them through Anzeige and return their
''' initial values.
''' </summary>
Module Aktien_BoerseHeute_Modul


    ''' <summary>
    ''' Loads the news provider list from Newsanbieter.nal in the intraday folder into
    ''' GT_NewsAnbieter. File layout: "NEWSANBIETER", a version line and the count, then for each
    ''' entry a name line and a file-name line.
    ''' </summary>
    Public Sub NewsAnbieter_laden()
        Dim LInt_Datei_Nummer As Integer
        Dim LStr_Zeile As String
        Dim LStr_Inhalt As String
        Dim n As Integer
        Dim LStr_Text As String
        If Disk_Test(QualifyPath(GStr_AktienIntraday_Pfad), "Newsanbieter.nal", GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) = True Then
            LInt_Datei_Nummer = FreeFile()
            Try
                FileClose(LInt_Datei_Nummer)
                'Datei existiert
                FileOpen(LInt_Datei_Nummer, QualifyPath(GStr_AktienIntraday_Pfad) & "Newsanbieter.nal", OpenMode.Input _
                             , OpenAccess.Read, OpenShare.Default, -1)  'Datei öffnen
                ' The lock covers the whole file while it is read. Unlock and FileClose run in the
                ' Finally on every path once the Try has started.
                Lock(LInt_Datei_Nummer)
                LStr_Zeile = LineInput(LInt_Datei_Nummer)
                ' With a different header or the old format, GInt_NewsAnbieter_Anzahl and
                ' GT_NewsAnbieter keep whatever they held before this call.
                If LStr_Zeile = "NEWSANBIETER" Then
                    LStr_Zeile = LineInput(LInt_Datei_Nummer)

                    ' This is a plain string comparison. "01", "02" or "10" count as the new
                    ' format. Anything that sorts below "01" takes the old-format branch, which
                    ' reads nothing.
                    If LStr_Zeile >= "01" Then
                        'Neues Format 

                        LStr_Inhalt = LineInput(LInt_Datei_Nummer)
                        GInt_NewsAnbieter_Anzahl = ConvertToInteger(LStr_Inhalt)
                        If GInt_NewsAnbieter_Anzahl > 0 Then
                            ' Reads entries 0 through the count inclusive, matching what
                            ' NewsAnbieter_speichern writes. Intraday_News_Download uses only
                            ' entries 1 to the count.
                            For n = 0 To GInt_NewsAnbieter_Anzahl
                                GT_NewsAnbieter(n).NAME = LineInput(LInt_Datei_Nummer) 'newsanbieter_name
                                GT_NewsAnbieter(n).DATEINAME = LineInput(LInt_Datei_Nummer) 'newsanbieter_Datei

                            Next n
                        End If
                    Else
                        'Altes Format - wird nicht mehr zur Verfügung gestellt...
                    End If
                End If
            Catch ex As Exception
                Anzeige("ERROR", "NewsAnbieter_laden", ex, ex.Message, True)
            Finally
                Unlock(LInt_Datei_Nummer)
                FileClose(LInt_Datei_Nummer)
            End Try
        Else
            'Verzeichnis existiert nicht
            Info_Zeile("ERROR", "NewsAnbieter_laden", "Der Pfad " & QualifyPath(FIMANParameter.GStr_AktienIntraday_Pfad) & "Newsanbieter.nal existiert nicht.", True)
        End If

    End Sub

    Public Sub NewsAnbieter_speichern()
        Dim LInt_Datei_Nummer As Integer
        Dim LStr_Text As String
        Dim n As Integer
        If Pfad_Test(GStr_AktienIntraday_Pfad, True) Then
            'Pfad existiert
            LInt_Datei_Nummer = FreeFile()
            Try
                FileClose(LInt_Datei_Nummer)
                ' OpenMode.Output truncates an existing file, so the whole list is rewritten on
                ' every save.
                FileOpen(LInt_Datei_Nummer, QualifyPath(GStr_AktienIntraday_Pfad) & "Newsanbieter.nal", OpenMode.Output _
                             , OpenAccess.Write, OpenShare.Default, -1)  'Datei öffnen
                Lock(LInt_Datei_Nummer)
                ' The header and the "01" version line are what NewsAnbieter_laden checks before
                ' it reads anything.
                PrintLine(LInt_Datei_Nummer, "NEWSANBIETER")
                PrintLine(LInt_Datei_Nummer, "01")
                ' Str writes a non-negative count with a leading space, e.g. " 3". The loader
                ' reads this line back through ConvertToInteger.
                PrintLine(LInt_Datei_Nummer, Str(GInt_NewsAnbieter_Anzahl))
                If GInt_NewsAnbieter_Anzahl > 0 Then
                    ' Writes entries 0 through the count inclusive, i.e. count + 1 name/file
                    ' pairs. NewsAnbieter_laden reads exactly the same range, so both loops must
                    ' change together.
                    For n = 0 To GInt_NewsAnbieter_Anzahl
                        PrintLine(LInt_Datei_Nummer, GT_NewsAnbieter(n).NAME)
                        PrintLine(LInt_Datei_Nummer, GT_NewsAnbieter(n).DATEINAME)
                    Next n
                End If
            Catch ex As Exception
                Anzeige("ERROR", "Intraday_Listen_speichern", ex, ex.Message, True)
            Finally
                Unlock(LInt_Datei_Nummer)
                FileClose(LInt_Datei_Nummer)
            End Try
        Else
            Info_Zeile("ERROR", "Newsanbieter speichern", "Der Pfad " & GStr_AktienIntraday_Pfad & " existiert nicht.", True)
        End If
    End Sub

    ''' <summary>
    ''' Writes one semicolon-separated line per table row to LInt_Dateinummer_Export. The caller
    ''' owns that file number and must have opened it for writing.
    ''' </summary>
    Public Sub Kurse_de_Liste_laden(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LStr_Link As String, LStr_Kurse_de_Seitenname As String, Browser As WebBrowser, LStr_Datum As String, LInt_Dateinummer_Export As Integer)
        Dim LStr_Suchbegriff_vorLink1 As String = "<table class=""resultlist"" summary="""
        Dim LStr_Tagsuche_Beginn As String = "<tbody>"
        Dim LStr_Tagsuche_Ende As String = "</tbody>"
        Dim LStr_Tagsuche_Beginn2 As String = "<tbody>"
        Dim LStr_Tagsuche_Ende2 As String = ">"
        Dim LStr_ListeZeileTAG As String = "<tr onclick='window.open(""https://www.wallstreet-online.de"
        Dim LStr_NameEndeTAG As String = ""
        Dim LStr_Kursinhalt As String

        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Suche " & LStr_Kurse_de_Seitenname, AgentenSpeakIcons.Unsichere_Aktion)


        Dim LStr_Inhalt As String = Internet_Readfile(LStr_Link)

        Dim LInt_Position_Tag_Beginn As Integer
        Dim LInt_Position_Tag_Ende As Integer
        Dim LStr_Tabelleninhalt As String

        If DataInService(LStr_Inhalt) Then
            LInt_Position_Tag_Beginn = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
            LInt_Position_Tag_Ende = InStr(LStr_Inhalt, LStr_Tagsuche_Ende) 'Suche innerhalb der Datei
            If LInt_Position_Tag_Beginn > 0 Then
                'Positionen ausschneiden
                LStr_Tabelleninhalt = LStr_Inhalt.Substring((LInt_Position_Tag_Beginn - 2), (LInt_Position_Tag_Ende - LInt_Position_Tag_Beginn)) 'Bereich zwischen den beiden Positionen

                Dim LInt_Suchposition As Integer = 1
                ' Kurse_de_WerteSuchen returns the position of the row it just read, or 0 when no
                ' further row exists or it failed. Searching again from one past that position
                ' keeps the same row from being read twice.
                While LInt_Suchposition > 0
                    LInt_Suchposition = Kurse_de_WerteSuchen(LInt_Dateinummer_Export, LStr_Tabelleninhalt, LStr_ListeZeileTAG, LInt_Suchposition + 1)
                End While
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Seite " & LStr_Kurse_de_Seitenname & " wurde ausgelesen", AgentenSpeakIcons.Unsichere_Aktion)
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Der Tag für die Seite " & LStr_Kurse_de_Seitenname & " kann nicht gefunden werden", AgentenSpeakIcons.Fehler)
            End If
        Else
            Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Seite " & LStr_Kurse_de_Seitenname & " kann nicht heruntergeladen werden", AgentenSpeakIcons.Fehler)
            Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Link:" & LStr_Link, AgentenSpeakIcons.Fehler)
        End If

    End Sub


    ''' <summary>
    ''' Only checks that "row blue" occurs; the whole page then goes to
    ''' Finanzpartner_de_WerteSuchen.
    ''' </summary>
    Public Sub Finanzpartner_de_Liste_laden(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LStr_Link As String, LStr_Aktien_Boerse_de_Seitenname As String, LStr_Filename As String)
        Dim LStr_Tagsuche_Beginn As String = "row blue"
        Dim LStr_Tagsuche_Ende As String = "</A></STRONG><BR>"
        Dim LStr_Kursinhalt As String

        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " Suche " & LStr_Aktien_Boerse_de_Seitenname, AgentenSpeakIcons.Unsichere_Aktion)

        Try
            Dim LStr_Inhalt As String = Internet_Readfile(LStr_Link)


            Dim LInt_Position_Tag_Beginn As Integer
            Dim LInt_Position_Tag_Ende As Integer
            Dim LStr_Tabelleninhalt As String

            If DataInService(LStr_Inhalt) Then
                If InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) > 0 Then
                    'Positionen ausschneiden
                    LStr_Tabelleninhalt = LStr_Inhalt

                    Dim LStr_Inhalt2 As String
                    LStr_Inhalt2 = LStr_Tabelleninhalt 'hier wird nur eine Fingerübung dargestellt. Wenn ein weiterer Wert einzulesen ist, braucht nur die Tabelle angepasst werden.
                    LInt_Position_Tag_Beginn = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
                    LInt_Position_Tag_Ende = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
                    Dim wertanzahl As Integer = Finanzpartner_de_WerteSuchen(LStr_Filename, LStr_Inhalt2)
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " Von der Seite " & LStr_Aktien_Boerse_de_Seitenname & " wurden " & wertanzahl.ToString & " Werte ausgelesen", AgentenSpeakIcons.Unsichere_Aktion)
                Else
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " Der Tag für die Seite " & LStr_Aktien_Boerse_de_Seitenname & " kann nicht ausgewertet werden.", AgentenSpeakIcons.Fehler)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " Die Seite " & LStr_Aktien_Boerse_de_Seitenname & " kann nicht heruntergeladen werden", AgentenSpeakIcons.Fehler)
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " Link:" & LStr_Link, AgentenSpeakIcons.Fehler)
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Finanzpartner_de_Liste_laden", ex, ex.Message, True)
        End Try

    End Sub

    Public Sub Finanznachrichten_de_Liste_laden(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LStr_Link As String, LStr_Seitenname As String, LInt_Dateinummer_Export As Integer)
        Dim LStr_Tagsuche_Beginn As String = "StockExchange"
        Dim LStr_Tagsuche_Ende As String
        Dim LStr_ListeZeileTAG As String
        Dim LStr_NameEndeTAG As String
        Dim LStr_Kursinhalt As String

        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Suche " & LStr_Seitenname, AgentenSpeakIcons.Unsichere_Aktion)

        Try

            Dim LStr_Inhalt As String = Internet_Readfile(LStr_Link)

            Dim LInt_Position_Tag_Beginn As Integer
            Dim LInt_Position_Tag_Ende As Integer
            Dim LStr_Tabelleninhalt As String

            If DataInService(LStr_Inhalt) Then

                Dim LInt_Test As Integer = LStr_Inhalt.IndexOf(LStr_Tagsuche_Beginn)
                ' IndexOf is 0-based, so a marker at the very start of the page counts as not
                ' found.
                If LInt_Test > 0 Then

                    'Positionen ausschneiden
                    LStr_Tabelleninhalt = LStr_Inhalt
                    LInt_Position_Tag_Beginn = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
                    LInt_Position_Tag_Ende = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
                    If LInt_Position_Tag_Ende > 0 Then
                        ' Passes the 1-based position of "StockExchange" as the start of the
                        ' search. The count returned is what gets logged.
                        Dim LInt_Position_OK As Integer = Finanznachrichten_de_WerteSuchen(LInt_Dateinummer_Export, LStr_Tabelleninhalt, LInt_Position_Tag_Ende)
                        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Von der Seite " & LStr_Seitenname & " wurden " & LInt_Position_OK.ToString & " Werte ausgelesen", AgentenSpeakIcons.Unsichere_Aktion)
                    Else
                        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Von der Seite " & LStr_Seitenname & " konnte die Kennung nicht gefunden werden.", AgentenSpeakIcons.Warnung)
                    End If
                Else
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Der Tag für die Seite " & LStr_Seitenname & " kann nicht ausgewertet werden.", AgentenSpeakIcons.Fehler)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Seite " & LStr_Seitenname & " kann nicht heruntergeladen werden", AgentenSpeakIcons.Fehler)
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Link:" & LStr_Link, AgentenSpeakIcons.Fehler)
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Finanznachrichten_de_Liste_laden", ex, ex.Message, True, True)
        End Try

    End Sub

    Public Sub Aktien_Boerse_de_Liste_laden(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LStr_Link As String, LStr_Aktien_Boerse_de_Seitenname As String, LStr_Datum As String, LStr_Filename As String)
        Dim LStr_Tagsuche_Beginn As String = "pushList"
        Dim LStr_ListeZeileTAG As String = "<tr class="""
        Dim LStr_NameEndeTAG As String = """"
        Dim LStr_Kursinhalt As String
        Dim LInt_ZeilenLaenge As Integer = 2 'Fangzahl für die Linien >50 Frankfurt und >35 Börse Berlin etc.
        Dim LInt_PositionAktienName As Integer = 6
        Dim LInt_PositionWKN As Integer = 9
        Dim LInt_PositionISIN As Integer = 10 'Position der ISIN-Nummer
        Dim LInt_PositionTradingDate As Integer = 11 'Positions des TradingDates
        Dim LInt_PositionTradingTime As Integer = 14 'Positions des TradingTimes
        Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Suche " & LStr_Aktien_Boerse_de_Seitenname, AgentenSpeakIcons.Unsichere_Aktion)

        Try
            Dim LStr_Inhalt As String = Internet_Readfile(LStr_Link)

            Dim LStr_Tabelleninhalt As String

            If DataInService(LStr_Inhalt) Then
                If InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) > 0 Then
                    'Positionen ausschneiden
                    LStr_Tabelleninhalt = LStr_Inhalt

                    Dim LInt_SuchPosition As Integer = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei
                    Dim LInt_Suchposition_Ende As Integer = InStr(LStr_Inhalt, LStr_Tagsuche_Beginn) 'Suche innerhalb der Datei

                    ' The loop stops only when Aktien_Boerse_de_WerteSuchen returns 0 or less.
                    ' Each value it returns is passed back as the next start.
                    While LInt_Suchposition_Ende > 0
                        LInt_Suchposition_Ende = Aktien_Boerse_de_WerteSuchen(LStr_Filename, LStr_Datum, LStr_Tabelleninhalt, LStr_ListeZeileTAG, LInt_Suchposition_Ende)

                    End While
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Seite " & LStr_Aktien_Boerse_de_Seitenname & " wurde ausgelesen", AgentenSpeakIcons.Unsichere_Aktion)
                Else
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Der Tag für die Seite " & LStr_Aktien_Boerse_de_Seitenname & " kann nicht ausgewertet werden.", AgentenSpeakIcons.Fehler)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Seite " & LStr_Aktien_Boerse_de_Seitenname & " kann nicht heruntergeladen werden", AgentenSpeakIcons.Fehler)
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Link" & LStr_Link, AgentenSpeakIcons.Fehler)
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Aktien_Boerse_de_Liste_laden", ex, ex.Message, True)
        End Try

    End Sub

    ''' <summary>
    ''' Reads one table row, searching from LInt_SuchPosition, and prints it to
    ''' LInt_Dateinummer_Export. Returns the 1-based position of the row tag found, or 0 when none
    ''' was found or an exception occurred; 0 ends the caller's loop.
    ''' </summary>
    Public Function Kurse_de_WerteSuchen(LInt_Dateinummer_Export As Integer, LStr_InhaltTabelle As String, LStr_ListeZeileTAG As String, LInt_SuchPosition As Integer) As Integer
        Dim LInt_SuchPosition_Naechster_Eintrag As Integer = 0
        Dim LStr_ZeileKurse As String
        Try
            If LInt_SuchPosition > 0 Then
                'Bereich für einen Kursbereich
                'einen Kursbereich auslesen
                Dim LInt_Position As Integer
                LInt_Position = InStr(LInt_SuchPosition, LStr_InhaltTabelle, LStr_ListeZeileTAG) 'Suche innerhalb der Datei
                If LInt_Position > 0 Then
                    'eine neue Zeile gefunden
                    Dim LStr_NeuerBereich As String = LStr_InhaltTabelle.Substring(LInt_Position - 2) 'neuer Bereich ab der ersten Spalte

                    Dim LTYP_Rueckgabe_TagKurs As TYPE_DEF_TAG
                    'Bezeichnung
                    Dim LTYP_Rueckgabe_TagBezeichnung As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagBezeichnung = TD_auslesen(LStr_NeuerBereich, "<td ><a href=""http//www.wallstreet-online.de", " onclick=""return false;"">", "</a></td>")
                    Dim LStr_Kursbezeichnung As String = LTYP_Rueckgabe_TagBezeichnung.RueckgabeWert
                    LStr_Kursbezeichnung = Replace(LStr_Kursbezeichnung, "onclick=""return false;"">", "")

                    'Ankauf
                    Dim LTYP_Rueckgabe_TagKauf As TYPE_DEF_TAG
                    ' The cells are read in page order, each from the rest left by the previous
                    ' call. Reordering these steps would shift every later column.
                    LTYP_Rueckgabe_TagKauf = TD_auslesen(LTYP_Rueckgabe_TagBezeichnung.NeuerInhalt, "<td ", ">", "</td>")
                    Dim LStr_KursKauf As String = HTML_Wandler(LTYP_Rueckgabe_TagKauf.RueckgabeWert)

                    'Verkauf
                    Dim LTYP_Rueckgabe_TagVerkauf As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagVerkauf = TD_auslesen(LTYP_Rueckgabe_TagKauf.NeuerInhalt, "<td ", ">", "</td>")
                    Dim LStr_KursVerkauf As String = LTYP_Rueckgabe_TagVerkauf.RueckgabeWert

                    'Datum
                    Dim LTYP_Rueckgabe_TagDatum As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagDatum = TD_auslesen(LTYP_Rueckgabe_TagVerkauf.NeuerInhalt, "<td ", ">", "</td>")
                    Dim LStr_KursDatum As String = LTYP_Rueckgabe_TagDatum.RueckgabeWert

                    'Tendenz
                    Dim LTYP_Rueckgabe_TagTendenz As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagTendenz = TD_auslesen(LTYP_Rueckgabe_TagDatum.NeuerInhalt, "<td class=""", ">", "</td>") 'Pfeile jeweils nicht berücksichtigen.
                    Dim LStr_Kurstendenz As String = LTYP_Rueckgabe_TagTendenz.RueckgabeWert

                    'Prozent
                    Dim LTYP_Rueckgabe_Prozent As TYPE_DEF_TAG
                    LTYP_Rueckgabe_Prozent = TD_auslesen(LTYP_Rueckgabe_TagTendenz.NeuerInhalt, "<td class=""", ">", "</td>")
                    Dim LStr_KursProzent As String = LTYP_Rueckgabe_Prozent.RueckgabeWert

                    'Zeit
                    Dim LTYP_Rueckgabe_TagZeit As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagZeit = TD_auslesen(LTYP_Rueckgabe_Prozent.NeuerInhalt, "<td ", ">", "</td>")
                    Dim LStr_KursZeit As String = LTYP_Rueckgabe_TagZeit.RueckgabeWert

                    'Kundenpost
                    Dim LTYP_Rueckgabe_TagKundenpostLaden As TYPE_DEF_TAG
                    LTYP_Rueckgabe_TagKundenpostLaden = TD_auslesen(LTYP_Rueckgabe_TagZeit.NeuerInhalt, "<td ", ">", "</td>")
                    Dim LStr_KundenPosten As String = LTYP_Rueckgabe_TagKundenpostLaden.RueckgabeWert

                    ' The date written is today's local date after DatumPruefen_Kursdownload, not
                    ' a date taken from the page.
                    Dim LStr_DatumLang As String = Format(Now, "dd.MM.yyyy") 'kein Tagesdatum erforderlich.

                    'Arnuto 7344          ;9,74;9,05;-;-; ;;03:05;;
                    LStr_DatumLang = DatumPruefen_Kursdownload(LStr_DatumLang)

                    ' Ten fields in this order: name, buy, sell, date, tendency, percent, time,
                    ' the cell read last, today's date, and a constant "0".
                    LStr_ZeileKurse = LStr_Kursbezeichnung & ";" & LStr_KursKauf & ";" & LStr_KursVerkauf & ";" & LStr_KursDatum & ";" & LStr_Kurstendenz & ";" & LStr_KursProzent & ";" & LStr_KursZeit & ";" & LStr_KundenPosten & ";" & LStr_DatumLang & ";" & "0"
                    LStr_ZeileKurse = HTML_Wandler(LStr_ZeileKurse)
                    PrintLine(LInt_Dateinummer_Export, LStr_ZeileKurse)
                End If
                LInt_SuchPosition_Naechster_Eintrag = LInt_Position
            End If


        Catch ex As Exception
            Anzeige("ERROR", "Kurse_de_WerteSuchen", ex, ex.Message, True)
        End Try
        Return LInt_SuchPosition_Naechster_Eintrag
    End Function

    ''' <summary>
    ''' Line breaks equal to Environment.NewLine are removed, so the result is one line; a lone line
    ''' feed stays.
    ''' </summary>
    Public Function MsciCom_filtern(LStr_Text As String) As String
        LStr_Text = HTML_Wandler(LStr_Text)
        LStr_Text = LStr_Text.Replace("=""negative-figure"">", "")
        LStr_Text = LStr_Text.Replace("<td width=""70""><span class=""negative-figure"">", "")
        LStr_Text = LStr_Text.Replace("</span>", "")
        LStr_Text = LStr_Text.Replace("</tr>", "")
        LStr_Text = LStr_Text.Replace("<span class", "")
        LStr_Text = LStr_Text.Replace("<td width=""50"">", "")
        LStr_Text = LStr_Text.Replace("&amp;", "&")
        LStr_Text = LStr_Text.Replace(Environment.NewLine, "")
        Return LStr_Text
    End Function
    ''' <summary>
    ''' Splits the page into rows at each "&lt;div class="row fi-row" marker and appends one line
    ''' per fund to LStr_Filename. Returns the number of lines written. Rows without a name,
    ''' currency or price are skipped and not counted.
    ''' </summary>
    Public Function Finanzpartner_de_WerteSuchen(LStr_Filename As String, LStr_InhaltTabelle As String) As Integer
        Dim LInt_gefunden As Integer = 0
        Dim LStr_suche1 As String = "<div class=""row fi-row"
        Dim LStr_suche2 As String = "</div>"
        Dim LInt_Start As Integer = 1


        LInt_Start = InStr(LInt_Start, LStr_InhaltTabelle.ToUpper, LStr_suche1.ToUpper)
        Try
            While LInt_Start > 0

                Dim LInt_Ende As Integer = InStr(LInt_Start + 1, LStr_InhaltTabelle.ToUpper, LStr_suche1.ToUpper)
                If LInt_Ende = 0 Then
                    Dim LSTr_Dummy As String = "<span class=""dezent"">Alle Fonds-Kurse ohne Gewähr</span>"
                    If InStr(LInt_Start + 1, LStr_InhaltTabelle.ToUpper, LSTr_Dummy.ToUpper) > 0 Then
                        LInt_Ende = InStr(LInt_Start + 1, LStr_InhaltTabelle.ToUpper, LSTr_Dummy.ToUpper)
                    End If
                End If
                If LInt_Ende > 0 Then
                    ' LInt_Start is 1-based, so as a 0-based index it skips the marker's "<". With
                    ' markers at 5 and 105, Substring(5, 100) covers 1-based 6 to 105. The
                    ' positions come from the upper-cased copy and are applied to the original
                    ' text.
                    Dim LStr_Zeile_Wert As String = LStr_InhaltTabelle.Substring(LInt_Start, LInt_Ende - LInt_Start) 'Bereich zwischen den beiden Positionen


                    Dim typ_WERT As TYPE_DEF_TAG
                    typ_WERT = Tag_auslesen(1, LStr_Zeile_Wert, "<div class=""col-xs-12 col-sm-6"">", "</div>")

                    Dim typ_Fondsname As TYPE_DEF_TAG
                    typ_Fondsname = Tag_auslesen(1, typ_WERT.RueckgabeWert, ">", "<BR>")
                    Dim LStr_Fondsname As String = typ_Fondsname.RueckgabeWert
                    LStr_Fondsname = Trim(LStr_Fondsname.Replace(vbCrLf, ""))

                    Dim typ_ISIN_WKN As TYPE_DEF_TAG
                    typ_ISIN_WKN = Tag_auslesen(1, typ_WERT.RueckgabeWert, "<BR>", "/")
                    Dim LStr_ISIN As String = Trim(typ_ISIN_WKN.RueckgabeWert)

                    Dim typ_ISIN_WKN_WKN As TYPE_DEF_TAG
                    typ_ISIN_WKN_WKN = Tag_auslesen(1, typ_WERT.RueckgabeWert, "<BR>", "/A>") ''A> ist die Prüfung auf das ".A" in der WKN (bei Nestle)
                    Dim typ_ISIN_WKN_WKN2 As TYPE_DEF_TAG
                    typ_ISIN_WKN_WKN2 = Tag_auslesen(1, typ_ISIN_WKN_WKN.RueckgabeWert, "/", "<")
                    Dim LStr_WKN As String = Trim(typ_ISIN_WKN_WKN2.RueckgabeWert)


                    Dim typ_WERT2 As TYPE_DEF_TAG
                    typ_WERT2 = Tag_auslesen(1, LStr_Zeile_Wert, "<div class=""col-xs-6 col-sm-3"">", "</div>")


                    Dim typ_Waehrung As TYPE_DEF_TAG
                    ' The currency is the text between "<BR>" and the next space in the second
                    ' column.
                    typ_Waehrung = Tag_auslesen(1, typ_WERT2.RueckgabeWert, "<BR>", " ")
                    Dim LStr_Waehrung As String = Trim(typ_Waehrung.RueckgabeWert)


                    ' The trading day is the text after the last space in the second column. With
                    ' no space (-1) or a space at index 0 it stays empty.
                    Dim LInt_Posk As Integer = typ_WERT2.RueckgabeWert.LastIndexOf(" ")
                    Dim LStr_Kurstag As String = ""
                    If LInt_Posk > 0 Then
                        LStr_Kurstag = Trim(typ_WERT2.RueckgabeWert.Substring(LInt_Posk, typ_WERT2.RueckgabeWert.Length - LInt_Posk))
                    End If


                    Dim typ_WERT3 As TYPE_DEF_TAG
                    typ_WERT3 = Tag_auslesen(1, LStr_Zeile_Wert, "<div class=""col-xs-6 col-sm-3 text-right"">", "</div>")


                    Dim LTyp_Kurs_a1 As TYPE_DEF_TAG
                    ' With an empty start tag, InStr returns the start position 1, so this takes
                    ' everything before the first "<BR>". For example, "12,50<BR>" gives "12,50".
                    LTyp_Kurs_a1 = Tag_auslesen(1, typ_WERT3.RueckgabeWert, "", "<BR>")
                    Dim LStr_Kurs As String = Trim(LTyp_Kurs_a1.RueckgabeWert)
                    If Trim(LStr_Fondsname) <> "" Then
                        If Trim(LStr_Waehrung) <> "" Then
                            If Trim(LStr_Kurs) <> "" Then
                                Dim Zeileninhalt As String = ""
                                ' Eight fields: name;ISIN;WKN;;currency;day;;price, with the
                                ' fourth and seventh always empty.
                                Zeileninhalt = LStr_Fondsname & ";" & LStr_ISIN & ";" & LStr_WKN & ";" & ";" & LStr_Waehrung & ";" & LStr_Kurstag & ";" & ";" & LStr_Kurs
                                Zeileninhalt = HTML_Wandler(Zeileninhalt) _
                        .Replace(vbLf, "") _
                        .Replace(vbCr, "")

                                ' AppendAllText creates the file if it does not exist and never
                                ' truncates it, so the caller must start from a new or empty file.
                                ' Each line opens and closes the file again.
                                IO.File.AppendAllText(LStr_Filename, Zeileninhalt & Environment.NewLine)
                                LInt_gefunden += 1
                            End If
                        End If
                    End If
                End If
                ' The next search starts one past this end, so the current marker is not found
                ' again. Once LInt_Ende is 0 the loop stops.
                LInt_Start = LInt_Ende 'nächster Aufruf
            End While

        Catch ex As Exception
            Anzeige("Error", "Finanzpartner_de_WerteSuchen", ex, ex.Message, True)
        End Try

        Return LInt_gefunden
    End Function

    ''' <summary>
    ''' Removes every "&lt;...&gt;" tag, so "&lt;b&gt;7&lt;/b&gt;" becomes "7". A "&lt;" without a
    ''' closing "&gt;" stays in the text.
    ''' </summary>
    Public Function DIV_auslesen(LStr_Inhalt As String) As String
        Dim LStr_Rueckgabe As String = ""
        Try
            Dim mR As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("(<[^>]*>)")
            LStr_Rueckgabe = mR.Replace(LStr_Inhalt, "")
        Catch ex As Exception
            Anzeige("Error", "DIV_auslesen", ex, ex.Message, True)
        End Try
        Return LStr_Rueckgabe
    End Function
    ''' <summary>
    ''' Cuts one table cell out of LStr_Inhalt and returns the rest in NeuerInhalt, so calls can be
    ''' chained cell by cell. It finds LStr_TagBeginn, then the next LStr_Tag2 after it, and takes
    ''' the text up to LStr_TagEnde. The slice starts one character after the first character of
    ''' LStr_Tag2, so LStr_Tag2 must be a single character; every call here passes "&gt;". Matching
    ''' is case-insensitive. Positions found in the upper-cased copy are applied to the original
    ''' text, which only works while ToUpper keeps the length.
    ''' </summary>
    Public Function TD_auslesen(LStr_Inhalt As String, LStr_TagBeginn As String, LStr_Tag2 As String, LStr_TagEnde As String) As TYPE_DEF_TAG
        Dim LTYP_rueckgabe As TYPE_DEF_TAG = New TYPE_DEF_TAG
        Try

            Dim mR As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("(<[^>]*>)")
            'Suchposition ermitteln
            Dim LInt_SuchPosition As Integer = InStr(LStr_Inhalt.ToUpper, LStr_TagBeginn.ToUpper)
            Dim LStr_TagLoesch As String = mR.Replace(LStr_Inhalt.ToUpper, "")

            ' If LStr_TagBeginn is not found, InStr gives 0 and the search for LStr_Tag2 starts at
            ' character Len(LStr_TagBeginn). A missing start marker therefore does not make the
            ' call fail by itself.
            Dim LInt_Position_Beginn As Integer = InStr(LInt_SuchPosition + LStr_TagBeginn.Length, LStr_Inhalt.ToUpper, LStr_Tag2.ToUpper)
            Dim LInt_Position_Ende As Integer = InStr(LInt_Position_Beginn, LStr_Inhalt.ToUpper, LStr_TagEnde.ToUpper) 'Suche innerhalb der Datei

            ' When no end tag is found (0) or it lies before the start, both fields become "".
            ' NeuerInhalt is then empty, so every later call in the same chain also returns "".
            If LInt_Position_Ende > LInt_Position_Beginn Then
                ' Worked example for "<td x>9,74</td>" with "<td ", ">" and "</td>": "<td " is at
                ' 1 and ">" at 6, and "</td>" is at 11. Substring(6, 11 - 6 - 1) then gives
                ' "9,74".
                LTYP_rueckgabe.RueckgabeWert = Trim(LStr_Inhalt.Substring(LInt_Position_Beginn, LInt_Position_Ende - LInt_Position_Beginn - 1))
                ' Ende + 8 as a 0-based index skips the five characters of "</td>" and four more.
                ' In the example above the rest starts at 0-based 19. If fewer characters remain,
                ' Substring throws into the handler, and RueckgabeWert is already set by then.
                LTYP_rueckgabe.NeuerInhalt = LStr_Inhalt.Substring(LInt_Position_Ende + 8)
            Else
                LTYP_rueckgabe.RueckgabeWert = ""
                LTYP_rueckgabe.NeuerInhalt = ""
            End If
        Catch ex As Exception
            Anzeige("Error", "TD_auslesen", ex, ex.Message, True)
        End Try
        Return LTYP_rueckgabe
    End Function
    ''' <summary>
    ''' Returns the text between LStr_TagBeginn and the next LStr_TagEnde, searching
    ''' case-insensitively from the 1-based LInt_Position. On no match RueckgabeWert is "" and
    ''' NeuePosition is the start position handed in, so a miss shows only as an empty value.
    ''' </summary>
    Public Function Tag_auslesen(LInt_Position As Integer, LStr_Inhalt As String, LStr_TagBeginn As String, LStr_TagEnde As String) As TYPE_DEF_TAG
        Dim LTYP_Rueckgabewert As TYPE_DEF_TAG = New TYPE_DEF_TAG
        LTYP_Rueckgabewert.RueckgabeWert = ""
        LTYP_Rueckgabewert.NeuePosition = LInt_Position
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Try
            If LInt_Position > 0 Then
                LInt_Position_Beginn = InStr(LInt_Position, LStr_Inhalt.ToUpper, LStr_TagBeginn.ToUpper) 'Suche innerhalb der Datei
                ' The end tag is searched from one past the start match, not from past the whole
                ' start tag.
                LInt_Position_Ende = InStr(LInt_Position_Beginn + 1, LStr_Inhalt.ToUpper, LStr_TagEnde.ToUpper) 'Suche innerhalb der Datei
                If LInt_Position_Beginn > 0 Then
                    If LInt_Position_Ende > LInt_Position_Beginn Then
                        ' Worked example for "<BR>AB123/" with "<BR>" and "/": Beginn is 1 and
                        ' Ende is 10, so Substring(1 + 4 - 1, 10 - 1 - 4) = Substring(4, 5) =
                        ' "AB123". An end match that falls inside the start tag gives a negative
                        ' length, and Substring throws into the handler.
                        LTYP_Rueckgabewert.RueckgabeWert = Trim(LStr_Inhalt.Substring(LInt_Position_Beginn + LStr_TagBeginn.Length - 1, LInt_Position_Ende - LInt_Position_Beginn - LStr_TagBeginn.Length))
                        ' NeuePosition is the 1-based position of the last character of the end
                        ' tag, which is 10 in the example above.
                        LTYP_Rueckgabewert.NeuePosition = LInt_Position_Ende + LStr_TagEnde.Length - 1
                    End If
                End If
            End If
        Catch ex As Exception
            Anzeige("Error", "Tag_auslesen", ex, ex.Message, True)
        End Try
        Return LTYP_Rueckgabewert
    End Function


    ''' <summary>
    ''' Waits for the page by pumping messages until ReadyState is Complete, for at most a little
    ''' over 30 seconds: DateDiff counts whole seconds and the test is &gt; 30. False means the
    ''' timeout was reached.
    ''' </summary>
    Private Function LoadURL_alt(Browser As WebBrowser, sURL As String) As Boolean
        Dim LBoo_Resultat As Boolean = True

        Try

            With Browser
                .ScriptErrorsSuppressed = True
                .Navigate(sURL)

                Dim LInt_Seconds As Integer = 30
                Dim LDat_Start As DateTime = Now

                While .ReadyState <> WebBrowserReadyState.Complete
                    Application_DoEvents()
                    If (DateDiff(DateInterval.Second, LDat_Start, Now) > LInt_Seconds) Then
                        LBoo_Resultat = False
                        Exit While
                    End If
                End While
            End With

        Catch ex As Exception
            Anzeige("Error", "LoadURL", ex, ex.Message, True)
        End Try
        Return LBoo_Resultat
    End Function

    Public Sub Intraday_News_Download(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, Browser As WebBrowser, LSQLServer As SQLDatenbank)
        'Einlesen der Newsdaten und suchen...


        Dim LStr_Anbieter As String = "unbekannt"
        Dim n As Integer

        NewsAnbieter_laden()
        If GInt_NewsAnbieter_Anzahl > 0 Then

            ' Starts at 1, so entry 0 loaded by NewsAnbieter_laden is not used here.
            For n = 1 To GInt_NewsAnbieter_Anzahl
                Dim LStr_Datei As String
                Dim LInt_Datei_Nummer As Integer 'Dateinummer 
                Dim LStr_Zeile As String 'Inhalt einer Zeile
                Dim LStr_Inhalt As String 'Inhalt einer Zeile

                LStr_Datei = GT_NewsAnbieter(n).DATEINAME 'Dateiname
                If FileExist(LStr_Datei) Then
                    'Datei existiert
                    Try
                        LInt_Datei_Nummer = FreeFile()
                        FileClose(LInt_Datei_Nummer)
                        FileOpen(LInt_Datei_Nummer, LStr_Datei, OpenMode.Input _
                                 , OpenAccess.Read, OpenShare.Default, -1) 'Datei öffnen
                        Lock(LInt_Datei_Nummer)
                        LStr_Zeile = LineInput(LInt_Datei_Nummer)
                        ' A file whose first line is not "NEWSANBIETER_CONFIG" is skipped without
                        ' a message. The Finally still unlocks and closes it.
                        If LStr_Zeile = "NEWSANBIETER_CONFIG" Then
                            LStr_Anbieter = "unbekannt"
                            Dim LNews As AktienNews_Importieren = New AktienNews_Importieren
                            LNews.Browser = Browser
                            While EOF(LInt_Datei_Nummer) = False

                                LStr_Inhalt = LineInput((LInt_Datei_Nummer))
                                ' Splits at the first colon only, so values may contain further
                                ' colons. Worked: "Tag:<div class=x>" gives the key "Tag:" (colon
                                ' included, as the Case labels expect) and the value "<div
                                ' class=x>". Lines without a colon and unknown keys are ignored.
                                Dim LInt_Therningg_Punkt_Position As Integer = InStr(LStr_Inhalt, ":")
                                If LInt_Therningg_Punkt_Position > 0 Then
                                    Dim LStr_Kennung As String = Left(LStr_Inhalt, LInt_Therningg_Punkt_Position)
                                    Dim LStr_Inhalt2 As String = Mid(LStr_Inhalt, LInt_Therningg_Punkt_Position + 1, Len(LStr_Inhalt) - LInt_Therningg_Punkt_Position)
                                    Select Case LStr_Kennung
                                        Case "Anbieter:"
                                            LNews.Anbieter = LStr_Inhalt2
                                            LStr_Anbieter = LStr_Inhalt2
                                        Case "Tag:"
                                            LNews.Tag = LStr_Inhalt2
                                        Case "ValueTag:"
                                            LNews.ValueTag = LStr_Inhalt2
                                        Case "Suchseite:"
                                            LNews.Suchseite = LStr_Inhalt2
                                        Case "VorLinkAngabe1:"
                                            LNews.VorLinkAngabe1 = LStr_Inhalt2
                                        Case "VorLinkAngabe2:"
                                            LNews.VorLinkAngabe2 = LStr_Inhalt2
                                        Case "LinkEndeKennung:"
                                            LNews.LinkEndeKennung = LStr_Inhalt2
                                        Case "LinkBeginn:"
                                            LNews.LinkBeginn = LStr_Inhalt2
                                        Case "LinkEnde:"
                                            LNews.LinkEnde = LStr_Inhalt2
                                        Case "LinkNameEnde:"
                                            LNews.LinkNameEnde = LStr_Inhalt2
                                        Case "ValueKopfBeginn:"
                                            LNews.ValueKopfBeginn = LStr_Inhalt2
                                        Case "ValueKopfEnde:"
                                            LNews.ValueKopfEnde = LStr_Inhalt2
                                        Case "ValueTextBeginn:"
                                            LNews.ValueTextBeginn = LStr_Inhalt2
                                        Case "ValueTextEnde:"
                                            LNews.ValueTextEnde = LStr_Inhalt2
                                        Case "ValueWKNBeginn:"
                                            LNews.ValueWKNBeginn = LStr_Inhalt2
                                        Case "ValueWKNEnde:"
                                            LNews.ValueWKNEnde = LStr_Inhalt2
                                        Case "ValueISINBeginn:"
                                            LNews.ValueISINBeginn = LStr_Inhalt2
                                        Case "ValueISINEnde:"
                                            LNews.ValueISINEnde = LStr_Inhalt2
                                        Case "Format_Kennung:"
                                            LNews.Format_Kennung = ConvertToInteger((LStr_Inhalt2))
                                        Case "LinkLaenge:"
                                            LNews.LinkLaenge = ConvertToInteger((LStr_Inhalt2))

                                    End Select
                                End If
                            End While

                            ' The download runs only when an "Anbieter:" line has set a name other
                            ' than "" or "unbekannt".
                            If LStr_Anbieter <> "" And LStr_Anbieter <> "unbekannt" Then
                                LNews.Intraday_News_Download(Protokoll, LInt_ImportFenster, LSQLServer)
                            End If

                        End If
                    Catch ex As Exception
                        Anzeige("ERROR", "Intraday_News_Download" & LStr_Anbieter, ex.Message, True)
                    Finally
                        Unlock(LInt_Datei_Nummer)
                        FileClose(LInt_Datei_Nummer)
                    End Try
                Else
                    'Datei existiert nicht
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, "Die Datei " & LStr_Datei & " kann nicht gefunden werden", AgentenSpeakIcons.Fehler)
                End If
            Next n

        End If
    End Sub
    Public Sub Intraday_News_Download_FINANZEN_DE(LInt_Protokoll_Art As Integer, LInt_ImportFenster As ImportFenster, Browser As WebBrowser)

    End Sub

    Public Sub Intraday_News_Download_YAHOO(LInt_Protokoll_Art As Integer, LInt_ImportFenster As ImportFenster)

    End Sub

    Private Sub TagAnzeigen(ByVal Tags As HtmlElementCollection)
        Dim ResultText As String = ""
        Dim FirstTag As Boolean = False

        For Each Tag As HtmlElement In Tags
            ResultText = ResultText & System.Web.HttpUtility.HtmlEncode(Tag.InnerHtml)
            FirstTag = False
            Exit For
        Next Tag
    End Sub

    Public Sub Intraday_News_Download_NTV(LInt_Protokoll_Art As Integer, LInt_ImportFenster As ImportFenster, Browser As WebBrowser)

    End Sub
    Public Sub Intraday_News_Download_VWD(LInt_Protokoll_Art As Integer, LInt_ImportFenster As ImportFenster, Browser As WebBrowser)
        'VDW liefert nur Flash-Schnipsel

    End Sub

    ''' <summary>
    ''' Cases with empty bodies and values that are not listed do nothing. This handler catches
    ''' exceptions. Wachstumswerte_Ribbon_Auswertung and Intraday_Ribbon_Auswertung do not, so their
    ''' exceptions reach the ribbon caller.
    ''' </summary>
    Public Sub ChartVergleich_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)
        Try
            Select Case LAus_Menue_Nummer
                Case Auswahl.Schließen
                    AktienKurse_Doppel_Charts.Modul_beenden()
                Case Auswahl.Suchen
                    'ankreuzen der Listenpunkte wird genutzt...
                Case Auswahl.Neu
                Case Auswahl.Öffnen
                Case Auswahl.Speichern
                Case Auswahl.Favoriten_berechnen
                    AktienKurse_Doppel_Charts.FavoritenBerechnen()
                Case Auswahl.Berechnen 'rechnet alle Werte
                    AktienKurse_Doppel_Charts.Berechnen()
                Case Auswahl.Drucken
                    AktienKurse_Doppel_Charts.DoppelCharts_drucken()
                Case Auswahl.Offline_Hilfe
                    AktienKurse_Doppel_Charts.Offline_Hilfe_anzeigen()
                Case Auswahl.Assistent
                    AktienKurse_Doppel_Charts.Hilfe_Assistent()
                Case Auswahl.Protokoll
                    'Keine Aktion, Event wird in RidderBars gecatched...
            End Select
        Catch ex As Exception
            Anzeige("ERROR", "ChartVergleich_Ribbon_Auswertung", ex.Message, True)
        End Try

    End Sub
    Public Sub Wachstumswerte_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Schließen
                Aktien_Wachstumswerte_suchen.Modul_beenden()
            Case Auswahl.Suchen
            Case Auswahl.Neu
            Case Auswahl.Öffnen
            Case Auswahl.Speichern
            Case Auswahl.Favoriten_berechnen
            Case Auswahl.Berechnen 'rechnet alle Werte
            Case Auswahl.Drucken
                Noch_Nicht("Hier gibt es keinen Ausdruck")
            Case Auswahl.Offline_Hilfe
                Aktien_Wachstumswerte_suchen.Offline_Hilfe_anzeigen()
            Case Auswahl.Assistent
                Aktien_Wachstumswerte_suchen.Hilfe_Assistent()
            Case Auswahl.Protokoll
                'Keine Aktion, Event wird in RidderBars gecatched...
        End Select
    End Sub

    Public Sub Intraday_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Schließen
                Aktien_BoerseHeute.Modul_beenden()
            Case Auswahl.Suchen
            Case Auswahl.Neu
            Case Auswahl.Öffnen
            Case Auswahl.Speichern
            Case Auswahl.Liste_bearbeiten
                Aktien_BoerseHeute.Liste_bearbeiten()
            Case Auswahl.Kurse_aktualisieren
                ' The picker is set to the current time before Aktualisieren runs.
                Aktien_BoerseHeute.DtpKursaktualisierung.Value = Now
                Aktien_BoerseHeute.Aktualisieren()
            Case Auswahl.Berechnen_Alle 'rechnet alle Werte
                Aktien_BoerseHeute.Berechnung(1, 2, GSQLServer)
            Case Auswahl.Berechnen_Push
                Aktien_BoerseHeute.Berechnung(2, 2, GSQLServer)
            Case Auswahl.Infos
                Aktien_BoerseHeute.InfosAnzeigen()
            Case Auswahl.Kurse_einrichten 'Assisten Kursart: Hier besser ohne Assistent arbeiten, sonst wird es zu kompliziert (besonders der Download der Börsentickersymbole)
                AktienKurse_EinzelAbfrage_Assistent.ShowDialog()
            Case Auswahl.Anbieter 'Anbieter für Aktien aufrufen
                Aktien_BoerseHeute.Anbieter_aufrufen()
            Case Auswahl.Chart_aufrufen
                Aktien_BoerseHeute.ChartsSortieren()
            Case Auswahl.Einstellungen_aufrufen
                Aktien_BoerseHeute.Einstellungen_aufrufen()
            Case Auswahl.Offline_Hilfe
                Aktien_BoerseHeute.Offline_Hilfe_anzeigen()
            Case Auswahl.Liste_drucken
            Case Auswahl.Berechnen_Workstation
                Aktien_BoerseHeute.Berechnung(0, GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION, GSQLServer)
            Case Auswahl.Assistent
                Aktien_BoerseHeute.Hilfe_Assistent()
        End Select
    End Sub

    ''' <summary>
    ''' If SaveAs returns False, the favourites are not in the database and only an info line
    ''' reports it.
    ''' </summary>
    Public Sub Intraday_Listen_speichern()
        Try
            If Not KursWert.SaveAs(GKla_IntradayKurse_Favoriten_Inhalt, GSQLServer, GMandant) Then
                Info_Zeile("ERROR", "Favoriten konnten nicht in der Datenbank gespeichert werden.")
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Listen_speichern2", ex, ex.Message, True)
        End Try
    End Sub

    Public Sub Intraday_Kurs_hinzufügen(LSQLServer As SQLDatenbank, LStr_IntradayDatei_Pfad As String, LKla_IntradayKurse_Favoriten_Inhalt As KursWert, LEnu_Datenquelle As ENU_DATENQUELLE)
        Select Case LEnu_Datenquelle
            Case ENU_DATENQUELLE.TEXTDATEI
                Dim LInt_Dateinummer As Integer = FreeFile()
                Dim LStr_Zeile As String


                If LStr_IntradayDatei_Pfad <> "" Then
                    ' Zero or negative closing prices are never written to the file.
                    If LKla_IntradayKurse_Favoriten_Inhalt.KURSCLOSE > 0 Then
                        FileClose(LInt_Dateinummer)
                        ' OpenMode.Append creates the file if it does not exist. The name is the
                        ' intraday folder, then the given name, then ".IDK".
                        FileOpen(LInt_Dateinummer, QualifyPath(GStr_AktienIntraday_Pfad) & LStr_IntradayDatei_Pfad & ".IDK", OpenMode.Append _
                                 , OpenAccess.Write, OpenShare.Default, -1)
                        Lock(LInt_Dateinummer)

                        'Die Datei .IDK (Intraday-Kurse-Datei) besteht aus folgenden Spalten
                        'Börsenkurs/Devisenkurs  BörsenDatum
                        '12345678901234567890123 12345678901

                        LStr_Zeile = LeftS(Zahlformat(LKla_IntradayKurse_Favoriten_Inhalt.KURSCLOSE, ZAHLFORMAT_ART.WAEHRUNG_mit_Nachkommastellen, False, False, 4) & Space(15), 15) _
                    & LeftS(Format(LKla_IntradayKurse_Favoriten_Inhalt.DATUM, "dd.MM.yyyy HH:mm") & Space(16), 16)

                        ' Each line is fixed-width: the formatted price padded or cut to 15
                        ' characters, then "dd.MM.yyyy HH:mm", which is exactly 16 characters, 31
                        ' in all. LeftS cuts a longer price text.
                        PrintLine(LInt_Dateinummer, LStr_Zeile)
                        Unlock(LInt_Dateinummer)


                        FileClose(LInt_Dateinummer)
                    End If
                End If


            Case ENU_DATENQUELLE.DATENBANK
                ' Only the close is taken over. Open, high, low and volume are set to 0 and the
                ' split factor to 1.
                GT_Boerse_heute_Abfrage.NR_AKTIE = LKla_IntradayKurse_Favoriten_Inhalt.NR_AKTIE
                GT_Boerse_heute_Abfrage.AKTIE = LKla_IntradayKurse_Favoriten_Inhalt.AKTIE
                GT_Boerse_heute_Abfrage.WKN = LKla_IntradayKurse_Favoriten_Inhalt.WKN
                GT_Boerse_heute_Abfrage.ISIN = LKla_IntradayKurse_Favoriten_Inhalt.ISIN

                GT_Boerse_heute_Abfrage.DATUM = LKla_IntradayKurse_Favoriten_Inhalt.DATUM

                GT_Boerse_heute_Abfrage.KURSCLOSE = LKla_IntradayKurse_Favoriten_Inhalt.KURSCLOSE
                GT_Boerse_heute_Abfrage.KURSOPEN = 0
                GT_Boerse_heute_Abfrage.KURSHIGH = 0
                GT_Boerse_heute_Abfrage.KURSLOW = 0
                GT_Boerse_heute_Abfrage.UMSATZ = 0
                GT_Boerse_heute_Abfrage.SPLITTINGFAKTOR = 1
                ' Both branches are empty, so the outcome of the write is not reported here.
                If Intraday_TagesKurse_Schreiben(LSQLServer, LKla_IntradayKurse_Favoriten_Inhalt) Then
                Else
                End If
        End Select
    End Sub


    ''' <summary>
    ''' The parameters are loaded before the flag is tested, so the test sees what the load sets.
    ''' </summary>
    Public Sub Intraday_alte_Kurse_loeschen(LSQLServer As SQLDatenbank)
        Aktien_Modul.Parameter_Intraday_Kurse_laden()
        If GBoo_Intraday_alte_Kurse_loeschen Then
            Try
                If FIMANIntraday.Delete(LSQLServer, GMandant) Then
                    Info_Zeile("INFO", "alte Kurswerte wurden gelöscht")
                Else
                    Info_Zeile("INFO", "alte Kurswerte wurden nicht gelöscht")
                End If

            Catch ex As Exception
                Anzeige("ERROR", "Intraday_alte_Kurse_loeschen", ex, ex.Message, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refreshes columns 0, 1, 3, 4 and 5 of the favourites array, rows 1 to the count kept for
    ''' each column; column 2 and row 0 are not touched. Entries that are Nothing are skipped. So
    ''' are entries whose AKTIE is Nothing or "", because "=" treats the two alike. The array is
    ''' updated in place and the same reference is returned. An exception stops the remaining rows,
    ''' but the partly refreshed array is still returned.
    ''' </summary>
    Public Function Intraday_Listen_aktualisieren(gKla_IntradayKurse_Favoriten_Inhalt As KursWert(,)) As KursWert(,)
        Try
            'Frankfurt
            For LInt_Aktien_Nummer As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(0)
                If Not (gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 0) Is Nothing) Then
                    If gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 0).AKTIE = Nothing Then
                    Else
                        gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 0) = KursWert.Intraday_Listen_Wert(gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 0), GSQLServer, GMandant)
                    End If
                End If
            Next

            'Düsseldorf
            For LInt_Aktien_Nummer As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(1)
                If Not (gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 1) Is Nothing) Then
                    If gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 1).AKTIE = Nothing Then
                    Else
                        gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 1) = KursWert.Intraday_Listen_Wert(gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 1), GSQLServer, GMandant)
                    End If
                End If

            Next

            'New-York
            For LInt_Aktien_Nummer As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(3)
                If Not (gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 3) Is Nothing) Then
                    If gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 3).AKTIE = Nothing Then
                    Else
                        gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 3) = KursWert.Intraday_Listen_Wert(gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 3), GSQLServer, GMandant)
                    End If
                End If

            Next

            'Zürich
            For LInt_Aktien_Nummer As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(4)
                If Not (gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 4) Is Nothing) Then
                    If gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 4).AKTIE = Nothing Then
                    Else
                        gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 4) = KursWert.Intraday_Listen_Wert(gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 4), GSQLServer, GMandant)
                    End If
                End If

            Next


            'Indexes
            For LInt_Aktien_Nummer As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(5)
                If Not (gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 5) Is Nothing) Then
                    If gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 5).AKTIE = Nothing Then
                    Else
                        gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 5) = KursWert.Intraday_Listen_Wert(gKla_IntradayKurse_Favoriten_Inhalt(LInt_Aktien_Nummer, 5), GSQLServer, GMandant)
                    End If
                End If

            Next

        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Listen_aktualisieren", ex, ex.Message, True)
        End Try
        Return gKla_IntradayKurse_Favoriten_Inhalt
    End Function

    ''' <summary>
    ''' lädt Kurse von Consors
    ''' </summary>
    Function Intraday_Kurs_Abfrage_Consors(LStr_Suchbegriff As String _
                                           , LKla_IntradayKurse_Favoriten_Inhalt As KursWert _
                                           , LInt_AktienArt As Integer _
                                           , Protokoll As FIMANProtokoll) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE

        Dim LTYP_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE = New TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTYP_RueckgabeWert = KursInit(LTYP_RueckgabeWert)


        Dim LStr_Suchtext_Vor_Wert1 As String = ""
        Dim LStr_Suchtext_Vor_Wert2 As String = ""
        Dim LStr_Suchtext_Vor_Wert3 As String = ""
        Dim LStr_Suchtext_Vor_Wert4 As String = ""
        Dim LStr_Suchtext_Datum_Vor1 As String = ""
        Dim LStr_Suchtext_Datum_Vor2 As String = ""
        Dim LInt_Position_start As Integer = 0
        Dim LStr_Hilfsstring As String = ""
        Dim LInt_Position As Integer = 0
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Dim LInt_Anzahl_WerteReihe As Integer = 0
        Dim LStr_SuchTextAnbieter_Start As String = ""
        Dim LStr_SuchTextDebug As String = ""
        Dim LStr_Vor_Wert As String = ""
        Dim LInt_Zaehler As Integer = 0
        Dim LStr_Suchwaehrung1 As String = ""
        Dim LStr_Suchwaehrung2 As String = ""
        Dim LStr_Aktie_Open_Kurs As String = ""
        Dim LStr_Aktie_Open_Datum As String = ""
        Dim LStr_Aktie_Open_Uhrzeit As String = ""
        Dim LStr_Aktie_Close_Kurs As String = ""
        Dim LStr_Aktie_Close_Datum As String = ""
        Dim LStr_Aktie_Close_Uhrzeit As String = ""
        Dim LStr_Aktie_Waehrung As String = ""
        Dim LInt_SplittingFaktor As Integer = 0

        Try


            LStr_SuchTextAnbieter_Start = GStr_Anbieter_Kurse_Link1
            LStr_Suchtext_Vor_Wert1 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_ValueFlag1", "<td valign=""middle"" class=""h1"" align=""center""><font color=""#008000""><strong>", 6)
            LStr_Suchtext_Vor_Wert2 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_ValueFlag2", "<td valign=""middle"" class=""h1"" align=""center""><font color=""#FF0000""><strong>", 6)
            LStr_Suchtext_Vor_Wert3 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_ValueFlag3", "<font color=""#FF0000""><strong>", 6)
            LStr_Suchtext_Vor_Wert4 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_ValueFlag4", "<font color=""#008000""><strong>", 6)
            LStr_Suchtext_Datum_Vor1 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_DatumFlag1", "<td valign=""middle"" align=""center"">", 6)
            LStr_Suchtext_Datum_Vor2 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_DatumFlag2", "<td align=""center"">", 6)
            LStr_Suchwaehrung1 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_WaehrungFlagEUR", "<td valign=""middle"" align=""center"" >EUR</td>", 6)
            LStr_Suchwaehrung2 = INIFile.Auslesen("IntradayKursAbfrage", "Consors_WaehrungFlagUSD", "<td valign=""middle"" align=""center"" >USD</td>", 6)

            Dim LStr_SuchText As String = LStr_SuchTextAnbieter_Start & LStr_Suchbegriff & GStr_Anbieter_Kurse_LinkEnde1
            HelperModul.Info_Zeile("INFO", "lade " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & " (" & LStr_Suchbegriff & ") von Consors.de-Seite", "", True)
            Aktien_Modul.Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " lade " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & " (" & LStr_Suchbegriff & ") von Consors.de-Seite", AgentenSpeakIcons.Unsichere_Aktion)

            Dim LStr_Inhalt As String = Internet_Readfile(LStr_SuchText, Protokoll)
            If DataInService(LStr_Inhalt) Then
                HelperModul.Info_Zeile("INFO", "prüfe " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & "(" & LStr_Suchbegriff & ")", "", True)

                Dim LBoo_URL_gefunden As Boolean = False
                ' The page must start exactly with "<HTML>" in upper case or with "<!DOCTYPE".
                ' Anything else, such as leading whitespace, counts as a faulty page, and the
                ' result then comes from Download_Fehler_Heute, which is always False.
                If LeftS(LStr_Inhalt, 6) = "<HTML>" Then LBoo_URL_gefunden = True
                If LeftS(LStr_Inhalt, 9) = "<!DOCTYPE" Then LBoo_URL_gefunden = True
                If Trim(LStr_Inhalt) = "" Then LBoo_URL_gefunden = False
                If LBoo_URL_gefunden Then
                    'Kassenkurs exisitert
                    LTYP_RueckgabeWert.KursClose = ""
                    ' The four markers are tried in order and the first one found wins;
                    ' LInt_Anzahl_WerteReihe records which one matched. Markers 1 and 2 are
                    ' followed by a 12-character slice, markers 3 and 4 by a 150-character slice.
                    LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Vor_Wert1) 'Suche innerhalb der Datei
                    LInt_Anzahl_WerteReihe = 1
                    If LInt_Position = 0 Then
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Vor_Wert2) 'Suche innerhalb der Datei
                        LInt_Anzahl_WerteReihe = 2
                    End If
                    If LInt_Position = 0 Then
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Vor_Wert3) 'Suche innerhalb der Datei
                        LInt_Anzahl_WerteReihe = 3
                    End If
                    If LInt_Position = 0 Then
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Vor_Wert4) 'Suche innerhalb der Datei
                        LInt_Anzahl_WerteReihe = 4
                    End If

                    If LInt_Position > 0 Then
                        'letzten WertKauf als Close...
                        If LInt_Anzahl_WerteReihe = 1 Then
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Vor_Wert1), 12)
                        ElseIf LInt_Anzahl_WerteReihe = 2 Then
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Vor_Wert2), 12)
                        ElseIf LInt_Anzahl_WerteReihe = 3 Then
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Vor_Wert3), 150)
                        ElseIf LInt_Anzahl_WerteReihe = 4 Then
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Vor_Wert4), 150)
                        End If

                        ' The thousands dots must go before the comma becomes the decimal point,
                        ' otherwise "1.234,56" would turn into "1.234.56". Worked:
                        ' "1.234,56</strong>" becomes "1234,56</strong>" and then
                        ' "1234.56</strong>". Val stops at the first non-numeric character and
                        ' gives 1234.56, which is why trailing markup in the slice does no harm.
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ".", "")) 'Unten entfernen und unten aus Punkt Komma machen
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))
                        ' Str always uses a dot and puts a leading space in front of non-negative
                        ' numbers, so KursClose holds " 1234.56" in any culture.
                        LTYP_RueckgabeWert.KursClose = Str(Val(LTYP_RueckgabeWert.KursClose))

                        If LInt_Anzahl_WerteReihe = 3 Or LInt_Anzahl_WerteReihe = 4 Then
                            LInt_Position_start = 1
                            While LInt_Position_start > 0
                                LInt_Position = InStr(LInt_Position_start, LStr_Inhalt, LStr_Suchtext_Datum_Vor2) 'Suche innerhalb der Datei
                                LStr_Hilfsstring = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor2), 6)
                                If Mid(LStr_Hilfsstring, 3, 1) = ":" Then
                                    LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 5)
                                    LInt_Position_start = LInt_Position + 1
                                End If

                                If Mid(LStr_Hilfsstring, 3, 1) = "." And Mid(LStr_Hilfsstring, 6, 1) = "." Then
                                    ' The page shows only day and month, so "dd.MM." becomes
                                    ' "dd.MM.yyyy". The year always comes from the local clock,
                                    ' not from the page.
                                    LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 6) & Format(Now, "yyyy")
                                    LInt_Position_start = 0
                                Else
                                    LInt_Position_start = LInt_Position + 1
                                End If

                                If Mid(LStr_Hilfsstring, 3, 1) = "." And Mid(LStr_Hilfsstring, 6, 1) = "<" Then
                                    'Datum ohne Jahr
                                    LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 5) & "." & Format(Now, "yyyy")
                                    LInt_Position_start = 0
                                Else
                                    LInt_Position_start = LInt_Position + 1
                                End If

                                ' InStr gives 0 once the date marker no longer occurs after
                                ' LInt_Position_start, and the loop ends there.
                                If LInt_Position = 0 Then LInt_Position_start = 0
                            End While
                            ' This branch marks the download correct whether or not a date was
                            ' found.
                            LTYP_RueckgabeWert.KorrekterDownload = True
                        Else
                            If InStr(1, LStr_Inhalt, LStr_Suchwaehrung1) > 0 Then
                                LInt_Position_start = 1
                                While LInt_Position_start > 0
                                    LInt_Position = InStr(LInt_Position_start, LStr_Inhalt, LStr_Suchtext_Datum_Vor1) 'Suche innerhalb der Datei
                                    LStr_Hilfsstring = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor1), 6)
                                    If Mid(LStr_Hilfsstring, 3, 1) = ":" Then
                                        LTYP_RueckgabeWert.Uhrzeit = LeftS(LStr_Hilfsstring, 5)
                                        LInt_Position_start = LInt_Position + 1
                                    End If

                                    If Mid(LStr_Hilfsstring, 3, 1) = "." And Mid(LStr_Hilfsstring, 6, 1) = "." Then
                                        LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 6) & Format(Now, "yyyy")
                                        LInt_Position_start = 0
                                    Else
                                        LInt_Position_start = LInt_Position + 1
                                    End If

                                    If Mid(LStr_Hilfsstring, 3, 1) = "." And Mid(LStr_Hilfsstring, 6, 1) = "<" Then
                                        'Datum ohne Jahr
                                        LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 5) & "." & Format(Now, "yyyy")
                                        LInt_Position_start = 0
                                    Else
                                        LInt_Position_start = LInt_Position + 1
                                    End If

                                    If LInt_Position = 0 Then LInt_Position_start = 0
                                End While
                                ' Kind 8 keeps the stored currency; every other kind is set to
                                ' EUR, since only pages with the EUR marker get this far.
                                If LKla_IntradayKurse_Favoriten_Inhalt.AKTIENART <> 8 Then
                                    LTYP_RueckgabeWert.Waehrung = "EUR"
                                Else
                                    LTYP_RueckgabeWert.Waehrung = LKla_IntradayKurse_Favoriten_Inhalt.WAEHRUNG
                                End If
                                LTYP_RueckgabeWert.KorrekterDownload = True
                            Else
                                HelperModul.Info_Zeile("WARNING", "Es werden nur EUR-Werte unterstützt (" & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & "): " & Format(Now, "dd.MM.yyyy HH:mm"), "", True)
                                LTYP_RueckgabeWert.KorrekterDownload = False
                            End If
                        End If
                    Else
                        LTYP_RueckgabeWert.KorrekterDownload = False
                    End If
                Else
                    LTYP_RueckgabeWert.KorrekterDownload = Download_Fehler_Heute()
                End If
            Else
                'Absturz des Internets abfangen...
                HelperModul.Info_Zeile("WARNING", "Die Seite " & LStr_SuchText & " kann nicht geladen werden.", "", False)
                LTYP_RueckgabeWert.KorrekterDownload = False
            End If

        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage/Consors", ex, ex.Message, True, True)
        End Try
        Return LTYP_RueckgabeWert

    End Function

    Function Intraday_Kurs_Abfrage_Boerse_de(LStr_Suchbegriff As String _
                                             , LStr_Aktienname As String _
                                             , LInt_AktienArt As Integer _
                                             , LInt_ImportFenster As ImportFenster _
                                             , LInt_Protokoll_Art As Integer _
                                             ) As Boolean
        Dim LBoo_rueckgabe As Boolean = False
        Try
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage/Boerse_de", ex, ex.Message, True, True)
        End Try
        Return LBoo_rueckgabe

    End Function

    ''' <summary>
    ''' Resets the string fields to "" and the flag to False. Waehrung is left as it was.
    ''' </summary>
    Function KursInit(LTyp_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTyp_RueckgabeWert.KorrekterDownload = False
        LTyp_RueckgabeWert.KursClose = ""
        LTyp_RueckgabeWert.Datum = ""
        LTyp_RueckgabeWert.KursHigh = ""
        LTyp_RueckgabeWert.KursLow = ""
        LTyp_RueckgabeWert.KursOpen = ""
        LTyp_RueckgabeWert.Uhrzeit = ""
        LTyp_RueckgabeWert.Umsatz = ""
        Return LTyp_RueckgabeWert
    End Function

    ''' <summary>
    ''' Lade Börsen-Kurse von AktienBörse.de
    ''' </summary>
    Sub Intraday_Kurs_Abfrage_AktienBoerse_de(Protokoll As FIMANProtokoll _
                                              , LSQLServer As SQLDatenbank _
                                              , LInt_ImportFenster As ImportFenster _
                                              , LvGitter_ImportListe As ListView)
        HelperModul.Info_Zeile("INFO", "lade Werte von Aktien-Boerse.de", "", True)
        Try


            Dim LStr_TagesPfad As String = QualifyPath(GMandant.Boot_EigeneDateien)
            Dim LStr_Dateiname_Intraday As String
            Dim LBoo_Protokoll_In_Datei As Boolean = False
            ' The steps run in this order. First the page is downloaded to a file under
            ' GMandant.Boot_EigeneDateien. The file is then parsed into a list stamped with
            ' LDat_ImportDatum, which is taken after the download finishes. Finally the list is
            ' written through Import_Intraday_Kursliste. An exception at any step skips the later
            ' ones.
            LStr_Dateiname_Intraday = KursDownload_Aktien_Boerse_de(Protokoll, LInt_ImportFenster, True, False, LvGitter_ImportListe, False, LSQLServer, LStr_TagesPfad, LBoo_Protokoll_In_Datei)
            Dim LStr_KursURL As String = "AktienBoerseDE"
            Dim LAkt_Kurs_Neu As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LDat_ImportDatum As DateTime = DateTime.Now
            Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Aktien-Boerse.de: Import Liste", AgentenSpeakIcons.Unsichere_Aktion)

            LAkt_Kurs_Neu = Import_Aktien_BoerseDe_Liste(LStr_Dateiname_Intraday, LStr_KursURL, LDat_ImportDatum, LBoo_Protokoll_In_Datei, Protokoll)
            Import_Intraday_Kursliste(LAkt_Kurs_Neu, LSQLServer)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage_AktienBoerse_de", ex, ex.Message, True, True)
        End Try


    End Sub

    ''' <summary>
    ''' Lade Börsen-Kurse von Onvista.de
    ''' </summary>
    Sub Intraday_Kurs_Abfrage_OnvistaDe(Protokoll As FIMANProtokoll _
                                        , LSQLServer As SQLDatenbank _
                                        , LInt_ImportFenster As ImportFenster _
                                        , LvGitter_ImportListe As ListView _
                                        , BtnAbbrechen As Button _
                                        , ProgressBar As Progressbar_OnVista)
        HelperModul.Info_Zeile("INFO", "lade Werte von Onvista.de", "", True)
        Try


            Dim LStr_TagesPfad As String = QualifyPath(GMandant.Boot_EigeneDateien)
            Dim LStr_Dateiname_Intraday As String
            Dim LBoo_Protokoll_In_Datei As Boolean = False
            LStr_Dateiname_Intraday = KursDownload_Onvista_de(Protokoll, LInt_ImportFenster, True, False, LvGitter_ImportListe, False, LSQLServer, LStr_TagesPfad, LBoo_Protokoll_In_Datei, BtnAbbrechen, ProgressBar)
            Dim LStr_KursURL As String = "Onvista.de"
            Dim LAkt_Kurs_Neu As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LDat_ImportDatum As DateTime = DateTime.Now
            Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Onvista.de: Import Liste", AgentenSpeakIcons.Unsichere_Aktion)

            LAkt_Kurs_Neu = Import_OnvistaDe_Liste(LStr_Dateiname_Intraday, LStr_KursURL, LDat_ImportDatum, LBoo_Protokoll_In_Datei, Protokoll)
            Import_Intraday_Kursliste(LAkt_Kurs_Neu, LSQLServer)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage_OnvistaDe", ex, ex.Message, True, True)
        End Try


    End Sub
    ''' <summary>
    ''' Lade Börsen-Kurse von Finanzen.net
    ''' </summary>
    Sub Intraday_Kurs_Abfrage_FinanzenNet(Protokoll As FIMANProtokoll _
                                          , LSQLServer As SQLDatenbank _
                                          , LInt_ImportFenster As ImportFenster _
                                          , LvGitter_ImportListe As ListView)
        HelperModul.Info_Zeile("INFO", "lade Werte von Finanzen.net", "", True)
        Try


            Dim LStr_TagesPfad As String = QualifyPath(GMandant.Boot_EigeneDateien)
            Dim LStr_Dateiname_Intraday As String
            Dim LBoo_Protokoll_In_Datei As Boolean = False
            LStr_Dateiname_Intraday = KursDownload_Finanzen_net(Protokoll, LInt_ImportFenster, True, False, LvGitter_ImportListe, False, LSQLServer, LStr_TagesPfad, LBoo_Protokoll_In_Datei)
            Dim LStr_KursURL As String = "Finanzen.net"
            Dim LAkt_Kurs_Neu As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LDat_ImportDatum As DateTime = DateTime.Now
            Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Finanzen.net: Import Liste", AgentenSpeakIcons.Unsichere_Aktion)

            LAkt_Kurs_Neu = Import_FinanzenNet_Liste(LStr_Dateiname_Intraday, LStr_KursURL, LDat_ImportDatum, LBoo_Protokoll_In_Datei, Protokoll)
            Import_Intraday_Kursliste(LAkt_Kurs_Neu, LSQLServer)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage_FinanzenNet", ex, ex.Message, True, True)
        End Try


    End Sub

    ''' <summary>
    ''' Lade Indexes von www.ariva.de
    ''' </summary>
    Sub Intraday_Kurs_Abfrage_ArivaDe_Indexes(Protokoll As FIMANProtokoll _
                                                  , LSQLServer As SQLDatenbank _
                                                  , LInt_ImportFenster As ImportFenster _
                                                  , LvGitter_ImportListe As ListView)
        HelperModul.Info_Zeile("INFO", "lade Werte von Ariva.de", "", True)
        Try


            Dim LStr_TagesPfad As String = QualifyPath(GMandant.Boot_EigeneDateien)
            Dim LStr_Dateiname_Intraday As String
            Dim LBoo_Protokoll_In_Datei As Boolean = False
            LStr_Dateiname_Intraday = KursDownload_Ariva_de_Indexes(Protokoll, LInt_ImportFenster, True, False, LvGitter_ImportListe, False, LSQLServer, LStr_TagesPfad, LBoo_Protokoll_In_Datei)
            Dim LStr_KursURL As String = "Ariva.De (Indexes)"
            Dim LAkt_Kurs_Neu As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LDat_ImportDatum As DateTime = DateTime.Now
            Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Ariva.de: Import Liste", AgentenSpeakIcons.Unsichere_Aktion)

            LAkt_Kurs_Neu = Import_ArivaDe_Indexes_Liste(LStr_Dateiname_Intraday, LStr_KursURL, LDat_ImportDatum, LBoo_Protokoll_In_Datei, Protokoll)
            Import_Intraday_Kursliste(LAkt_Kurs_Neu, LSQLServer)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage_ArivaDe_Indexes", ex, ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Lade Börsen-Kurse von Boerse-Frankfurt.de
    ''' </summary>
    Sub Intraday_Kurs_Abfrage_Boerse_Frankfurt_de(Protokoll As FIMANProtokoll _
                                                  , LSQLServer As SQLDatenbank _
                                                  , LInt_ImportFenster As ImportFenster _
                                                  , LvGitter_ImportListe As ListView)
        HelperModul.Info_Zeile("INFO", "lade Werte von Boerse-Frankfurt.de", "", True)
        Try


            Dim LStr_TagesPfad As String = QualifyPath(GMandant.Boot_EigeneDateien)
            Dim LStr_Dateiname_Intraday As String
            Dim LBoo_Protokoll_In_Datei As Boolean = False
            LStr_Dateiname_Intraday = KursDownload_BoerseFrankfurt_de(Protokoll, LInt_ImportFenster, True, False, LvGitter_ImportListe, False, LSQLServer, LStr_TagesPfad, LBoo_Protokoll_In_Datei)
            Dim LStr_KursURL As String = "BoerseFrankfurtDE"
            Dim LAkt_Kurs_Neu As List(Of FIMANAktienKurs) = New List(Of FIMANAktienKurs)
            Dim LDat_ImportDatum As DateTime = DateTime.Now
            Hauptprotokoll_anzeigen("Download-Aktien-Boerse.de", Protokoll, "Boerse-Frankfurt.de: Import Liste", AgentenSpeakIcons.Unsichere_Aktion)

            LAkt_Kurs_Neu = Import_BoerseFrankfurtDe2022_Liste(LStr_Dateiname_Intraday, LStr_KursURL, LDat_ImportDatum, LBoo_Protokoll_In_Datei, Protokoll)
            Import_Intraday_Kursliste(LAkt_Kurs_Neu, LSQLServer)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage_Boerse_Frankfurt_de", ex, ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' lädt Kurse von n24.de
    ''' </summary>
    Function Intraday_Kurs_Abfrage_n24de(LStr_Suchbegriff As String _
                                         , LStr_Aktienname As String _
                                         , LInt_AktienArt As Integer _
                                         , Protokoll As FIMANProtokoll) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        Dim LTYP_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE = New TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTYP_RueckgabeWert = KursInit(LTYP_RueckgabeWert)


        Dim LStr_SuchClose As String = ""
        Dim LStr_Suchtext_Datum_Vor As String = ""

        Dim LStr_Suchwaehrung1 As String = ""

        Dim LInt_Position As Integer = 0
        Dim LStr_Hilfsstring As String = ""
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Dim LInt_Anzahl_WerteReihe As Integer = 0
        Dim LStr_SuchTextAnbieter_Start As String = ""
        Dim LStr_SuchTextDebug As String = ""
        Dim LStr_Vor_Wert As String = ""

        Dim LStr_Aktie_Open_Kurs As String = ""
        Dim LStr_Aktie_Open_Datum As String = ""
        Dim LStr_Aktie_Open_Uhrzeit As String = ""
        Dim LStr_Aktie_Close_Kurs As String = ""
        Dim LStr_Aktie_Close_Datum As String = ""
        Dim LStr_Aktie_Close_Uhrzeit As String = ""
        Dim LInt_SplittingFaktor As Integer = 0

        Try



            LStr_SuchTextAnbieter_Start = GStr_Anbieter_Kurse_Link7
            LStr_SuchClose = INIFile.Auslesen("IntradayKursAbfrage", "n24de_ValueCloseFlag1", "<td width=""150"" class=""lastQuote""><font>", 6)
            LStr_Suchtext_Datum_Vor = INIFile.Auslesen("IntradayKursAbfrage", "n24de_DatumFlag1", "<td width=""90"" class=""date"">", 6)


            Dim LStr_SuchText As String = LStr_SuchTextAnbieter_Start & LStr_Suchbegriff & GStr_Anbieter_Kurse_LinkEnde7
            HelperModul.Info_Zeile("INFO", "lade " & LStr_Aktienname & "(" & LStr_Suchbegriff & ") von n24.de", "", True)
            Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " lade " & LStr_Aktienname & " (" & LStr_Suchbegriff & ") von n24.de-Seite", AgentenSpeakIcons.Unsichere_Aktion)



            LTYP_RueckgabeWert.KorrekterDownload = False
            Dim LStr_Inhalt As String = Internet_Readfile(LStr_SuchText, Protokoll)
            If DataInService(LStr_Inhalt) Then
                HelperModul.Info_Zeile("INFO", "prüfe " & LStr_Aktienname & "(" & LStr_Suchbegriff & ")", "", True)
                Dim LBoo_URL_gefunden As Boolean = False
                If LeftS(LStr_Inhalt, 6) = "<HTML>" Then LBoo_URL_gefunden = True
                If LeftS(LStr_Inhalt, 9) = "<!DOCTYPE" Then LBoo_URL_gefunden = True
                If Trim(LStr_Inhalt) = "" Then LBoo_URL_gefunden = False
                If LBoo_URL_gefunden Then
                    'Kassenkurs exisitert

                    LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchClose) 'Suche innerhalb der Datei
                    LInt_Anzahl_WerteReihe = 1
                    LInt_Position_Beginn = LInt_Position + 22

                    If LInt_Position > 0 Then
                        'letzten WertKauf als Close...
                        LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_SuchClose), 150)

                        ' Same conversion as for Consors: "1.234,56" becomes "1234.56" before Val
                        ' reads the leading number of the 150-character slice.
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ".", "")) 'Unten entfernen und unten aus Punkt Komma machen
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))


                        LTYP_RueckgabeWert.KursClose = Str(CDbl(Val(LTYP_RueckgabeWert.KursClose)))

                        Dim LInt_Position_start As Integer = 1
                        While LInt_Position_start > 0
                            LInt_Position = InStr(LInt_Position_start, LStr_Inhalt, LStr_Suchtext_Datum_Vor) 'Suche innerhalb der Datei
                            Dim LStr_Datum As String = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor), 21)


                            ' The position of the time depends on the date form. In "dd.MM.yy
                            ' HH:mm" the colon is at 12 and the time starts at 10. In "dd.MM.yyyy
                            ' HH:mm" the colon is at 14 and the time starts at 12.
                            If Mid(LStr_Datum, 12, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Datum, 10, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 14, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Datum, 12, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 16, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 19, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum, 5)
                                LInt_Position_start = LInt_Position + 1
                            End If

                            If Mid(LStr_Datum, 3, 1) = "." And Mid(LStr_Datum, 6, 1) = "." Then
                                'Datum mit vollem Jahr
                                LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum, 6) & Format(Now, "yyyy")
                                'Datum in Jahr einfossen
                                LInt_Position_start = 0
                            Else
                                LInt_Position_start = LInt_Position + 1
                            End If

                            If Mid(LStr_Datum, 3, 1) = "." And Mid(LStr_Datum, 6, 1) = "<" Then
                                'Datum mit vollem Jahr
                                LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum, 5) & "." & Format(Now, "yyyy")
                                'Datum in Jahr einfossen
                                LInt_Position_start = 0
                            Else
                                LInt_Position_start = LInt_Position + 1
                            End If


                            If LInt_Position = 0 Then LInt_Position_start = 0
                        End While

                        LTYP_RueckgabeWert.KorrekterDownload = True

                        'Uhrzeit separat auslesen...
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Datum_Vor) 'Suche innerhalb der Datei
                        Dim LStr_Datum1 As String = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor), 17)

                        If Mid(LStr_Datum1, 12, 1) = ":" Then
                            LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum1, 5)
                            LInt_Position_start = LInt_Position + 1

                        ElseIf Mid(LStr_Datum1, 15, 1) = ":" Then
                            LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum1, 5)
                            LInt_Position_start = LInt_Position + 1
                        End If

                        If Mid(LStr_Datum1, 3, 1) = "." And Mid(LStr_Datum1, 6, 1) = "." Then
                            LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum1, 6) & Format(Now, "yyyy")
                            'Datum in Jahr einfossen
                            LInt_Position_start = 0
                        Else
                            LInt_Position_start = LInt_Position + 1
                        End If

                        If Mid(LStr_Datum1, 3, 1) = "." And Mid(LStr_Datum1, 6, 1) = "<" Then
                            'Datum mit vollem Jahr
                            LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum1, 5) & "." & Format(Now, "yyyy")
                            'Datum in Jahr einfossen
                            LInt_Position_start = 0
                        Else
                            LInt_Position_start = LInt_Position + 1
                        End If



                        LTYP_RueckgabeWert.KorrekterDownload = True
                        If LInt_Position = 0 Then
                            LInt_Position_start = 0
                            LTYP_RueckgabeWert.KorrekterDownload = False
                        End If

                    Else
                        LTYP_RueckgabeWert.KorrekterDownload = False
                    End If
                Else
                    LTYP_RueckgabeWert.KorrekterDownload = Download_Fehler_Heute()
                End If

            Else
                'Absturz des Internets abfangen...
                HelperModul.Info_Zeile("WARNING", "Die Seite " & LStr_SuchText & " kann nicht geladen werden.", , False)
                LTYP_RueckgabeWert.KorrekterDownload = False
            End If


        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage/n24de", ex, ex.Message, True, True)
        End Try
        Return LTYP_RueckgabeWert
    End Function
    ''' <summary>
    ''' lädt Kurse von deutsche-börse.com
    ''' </summary>
    Function Intraday_Kurs_Abfrage_DeutscheBoerseCOM(LStr_Suchbegriff As String _
                                                     , LStr_Aktienname As String _
                                                     , LInt_AktienArt As Integer _
                                                     , Protokoll As FIMANProtokoll) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        Dim LTYP_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE = New TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTYP_RueckgabeWert = KursInit(LTYP_RueckgabeWert)


        Dim LStr_SuchClose As String = ""
        Dim LStr_Suchtext_Datum_Vor As String = ""

        Dim LStr_Suchwaehrung1 As String = ""

        Dim LInt_Position As Integer = 0
        Dim LStr_Hilfsstring As String = ""
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Dim LInt_Anzahl_WerteReihe As Integer = 0
        Dim LStr_SuchTextAnbieter_Start As String = ""
        Dim LStr_SuchTextDebug As String = ""
        Dim LStr_Vor_Wert As String = ""

        Dim LStr_Aktie_Open_Kurs As String = ""
        Dim LStr_Aktie_Open_Datum As String = ""
        Dim LStr_Aktie_Open_Uhrzeit As String = ""
        Dim LStr_Aktie_Close_Kurs As String = ""
        Dim LStr_Aktie_Close_Datum As String = ""
        Dim LStr_Aktie_Close_Uhrzeit As String = ""
        Dim LInt_SplittingFaktor As Integer = 0

        Try



            LStr_SuchTextAnbieter_Start = GStr_Anbieter_Kurse_Link6
            LStr_SuchClose = INIFile.Auslesen("IntradayKursAbfrage", "DeutscheBoerseCOM_ValueCloseFlag1", "<td class=""column-datavalue1 strong"">", 6)
            LStr_Suchtext_Datum_Vor = INIFile.Auslesen("IntradayKursAbfrage", "DeutscheBoerseCOM_DatumFlag1", "<td class=""column-datavalue1"">", 6)


            Dim LStr_SuchText As String = LStr_SuchTextAnbieter_Start & LStr_Suchbegriff & GStr_Anbieter_Kurse_LinkEnde6
            HelperModul.Info_Zeile("INFO", "lade " & LStr_Aktienname & "(" & LStr_Suchbegriff & ") von Deutsche-Boerse.COM", "", True)
            Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " lade " & LStr_Aktienname & " (" & LStr_Suchbegriff & ") von Deutsche-Boerse.COM-Seite", AgentenSpeakIcons.Unsichere_Aktion)

            Dim LStr_Inhalt As String = Internet_Readfile(LStr_SuchText, Protokoll)
            If DataInService(LStr_Inhalt) Then
                HelperModul.Info_Zeile("INFO", "prüfe " & LStr_Aktienname & "(" & LStr_Suchbegriff & ")", "", True)
                Dim LBoo_URL_gefunden As Boolean = False
                If LeftS(LStr_Inhalt, 6) = "<HTML>" Then LBoo_URL_gefunden = True
                If LeftS(LStr_Inhalt, 9) = "<!DOCTYPE" Then LBoo_URL_gefunden = True
                If Trim(LStr_Inhalt) = "" Then LBoo_URL_gefunden = False
                If LBoo_URL_gefunden Then
                    'Kassenkurs exisitert

                    LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchClose) 'Suche innerhalb der Datei
                    LInt_Anzahl_WerteReihe = 1
                    LInt_Position_Beginn = LInt_Position + 22

                    If LInt_Position > 0 Then
                        'letzten WertKauf als Close...
                        LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_SuchClose), 150)

                        ' Same conversion as for Consors: the thousands dots are removed first,
                        ' then the comma is turned into a dot.
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ".", "")) 'Unten entfernen und unten aus Punkt Komma machen
                        LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))


                        LTYP_RueckgabeWert.KursClose = Str(CDbl(Val(LTYP_RueckgabeWert.KursClose)))

                        Dim LInt_Position_start As Integer = 1
                        While LInt_Position_start > 0
                            LInt_Position = InStr(LInt_Position_start, LStr_Inhalt, LStr_Suchtext_Datum_Vor) 'Suche innerhalb der Datei
                            Dim LStr_Datum As String = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor), 21)


                            ' Same time layouts as for n24: a colon at 12 means the time starts at
                            ' 10, and a colon at 14 means it starts at 12.
                            If Mid(LStr_Datum, 12, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Datum, 10, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 14, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Datum, 12, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 16, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum, 5)
                                LInt_Position_start = LInt_Position + 1
                            ElseIf Mid(LStr_Datum, 19, 1) = ":" Then
                                LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum, 5)
                                LInt_Position_start = LInt_Position + 1
                            End If

                            If Mid(LStr_Datum, 3, 1) = "." And Mid(LStr_Datum, 6, 1) = "." Then
                                'Datum mit vollem Jahr
                                LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum, 6) & Format(Now, "yyyy")
                                'Datum in Jahr einfossen
                                LInt_Position_start = 0
                            Else
                                LInt_Position_start = LInt_Position + 1
                            End If

                            If Mid(LStr_Datum, 3, 1) = "." And Mid(LStr_Datum, 6, 1) = "<" Then
                                'Datum mit vollem Jahr
                                LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum, 5) & "." & Format(Now, "yyyy")
                                'Datum in Jahr einfossen
                                LInt_Position_start = 0
                            Else
                                LInt_Position_start = LInt_Position + 1
                            End If


                            If LInt_Position = 0 Then LInt_Position_start = 0
                        End While

                        LTYP_RueckgabeWert.KorrekterDownload = True

                        'Uhrzeit separat auslesen...
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Datum_Vor) 'Suche innerhalb der Datei
                        Dim LStr_Datum1 As String = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor), 18)

                        If Mid(LStr_Datum1, 12, 1) = ":" Then
                            LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum1, 5)
                            LInt_Position_start = LInt_Position + 1

                        ElseIf Mid(LStr_Datum1, 16, 1) = ":" Then
                            LTYP_RueckgabeWert.Uhrzeit = Right(LStr_Datum1, 5)
                            LInt_Position_start = LInt_Position + 1
                        End If

                        If Mid(LStr_Datum1, 3, 1) = "." And Mid(LStr_Datum1, 6, 1) = "." Then
                            LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum1, 6) & Format(Now, "yyyy")
                            'Datum in Jahr einfossen
                            LInt_Position_start = 0
                        Else
                            LInt_Position_start = LInt_Position + 1
                        End If

                        If Mid(LStr_Datum1, 3, 1) = "." And Mid(LStr_Datum1, 6, 1) = "<" Then
                            'Datum mit vollem Jahr
                            LTYP_RueckgabeWert.Datum = LeftS(LStr_Datum1, 5) & "." & Format(Now, "yyyy")
                            'Datum in Jahr einfossen
                            LInt_Position_start = 0
                        Else
                            LInt_Position_start = LInt_Position + 1
                        End If



                        LTYP_RueckgabeWert.KorrekterDownload = True
                        If LInt_Position = 0 Then
                            LInt_Position_start = 0
                            LTYP_RueckgabeWert.KorrekterDownload = False
                        End If

                    Else
                        LTYP_RueckgabeWert.KorrekterDownload = False
                    End If
                Else
                    LTYP_RueckgabeWert.KorrekterDownload = Download_Fehler_Heute()
                End If

            Else
                'Absturz des Internets abfangen...
                HelperModul.Info_Zeile("WARNING", "Die Seite " & LStr_SuchText & " kann nicht geladen werden.", , False)
                LTYP_RueckgabeWert.KorrekterDownload = False
            End If


        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage/DeutscheBoerseCOM", ex, ex.Message, True, True)
        End Try
        Return LTYP_RueckgabeWert
    End Function

    ''' <summary>
    ''' Always returns False. The message appears only while GBoo_Fehler_unterdruecken_Fehler2 is
    ''' False. Callers assign the result, so a faulty page both logs a message and fails the
    ''' download.
    ''' </summary>
    Public Function Download_Fehler_Heute() As Boolean
        If GBoo_Fehler_unterdruecken_Fehler2 = False Then
            HelperModul.Info_Zeile("ERROR", "Fehlerhafte Seite um " & Format(Now, "dd.MM.yyyy HH:mm"), , True)
        End If
        Return False
    End Function

    ''' <summary>
    ''' lädt Kurse von Consorsbank
    ''' </summary>
    Function Intraday_Kurs_Abfrage_Consorsbank(LStr_Suchbegriff As String _
                                               , LKla_IntradayKurse_Favoriten_Inhalt As KursWert _
                                               , LInt_AktienArt As Integer _
                                               , Protokoll As FIMANProtokoll _
                                               , browser As WebBrowser) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        Dim LTYP_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE = New TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTYP_RueckgabeWert = KursInit(LTYP_RueckgabeWert)

        Dim LStr_SuchOpen As String = ""
        Dim LStr_SuchClose As String = ""
        Dim LStr_Suchtext_Datum_Vor_Datum1 As String = ""
        Dim LStr_Suchtext_Datum_Nach_Datum1 As String = ""
        Dim LStr_Suchtext_Datum_Vor_Zeit2 As String = ""
        Dim LStr_Suchtext_Datum_Vor_Zeit1 As String = ""
        Dim LStr_Suchwaehrung1 As String = ""
        Dim LStr_Suchtext_Vor_Wert1 As String = ""

        Dim LInt_Position As Integer = 0
        Dim LStr_Hilfsstring As String = ""
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Dim LInt_Anzahl_WerteReihe As Integer = 0
        Dim LStr_SuchTextAnbieter_Start As String = ""
        Dim LStr_SuchTextDebug As String = ""
        Dim LStr_Vor_Wert As String = ""
        Dim LStr_Euro_Tag As String = "<span class=""currency"">EUR</span>"
        Dim LStr_Aktie_Open_Kurs As String = ""
        Dim LStr_Aktie_Open_Datum As String = ""
        Dim LStr_Aktie_Open_Uhrzeit As String = ""
        Dim LStr_Aktie_Close_Kurs As String = ""
        Dim LStr_Aktie_Close_Datum As String = ""
        Dim LStr_Aktie_Close_Uhrzeit As String = ""
        Dim LInt_SplittingFaktor As Integer = 0

        Try


            LStr_SuchTextAnbieter_Start = Anbieter_Kurse_Link2_Standard() 'AP_SucheStart2
            ' Only kinds 0, 1 and 8 get markers here; any other kind leaves all markers empty.
            If LInt_AktienArt = 0 Or LInt_AktienArt = 1 Then
                LStr_SuchOpen = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_ValueOpenFlag1Aktie", "<span ng-bind=""price.PRICE | typeSpecificNumber : basic.ID_SECURITY_TYPE : false | na"" class=""ng-binding"">", 6)
                LStr_SuchClose = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_ValueCloseFlag1Aktie", "</span>", 6)
                LStr_Suchtext_Datum_Vor_Datum1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumOpenFlag1Aktie", "<span ng-bind=""price.DATETIME_PRICE | date : 'dd.MM.yy'"" class=""ng-binding"">", 6)
                LStr_Suchtext_Datum_Nach_Datum1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumCloseFlag1Aktie", "</span>", 6)
                LStr_Suchtext_Datum_Vor_Zeit2 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumOpenFlag1Aktie", "<span ng-bind=""price.DATETIME_PRICE | date : 'HH:mm'"" class=""market-time ng-binding"">", 6)
                LStr_Suchtext_Datum_Vor_Zeit1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumCloseFlag1Aktie", "</span>", 6)
                LStr_Suchwaehrung1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_WaehrungOpenFlag1Aktie", "<span ng-bind=""price.ISO_CURRENCY | na"" class=""unit ng-binding"">", 6)
                LStr_Suchtext_Vor_Wert1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_WaehrungCloseFlag1Aktie", "</span>", 6)

            ElseIf LInt_AktienArt = 8 Then
                LStr_SuchOpen = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_ValueOpenFlag1Indices", "<strong class=""price price-plus"">", 6)
                LStr_SuchClose = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_ValueCloseFlag1Indices", "</strong>", 6)
                LStr_Suchtext_Datum_Vor_Datum1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumOpenFlag1Indices", "<span class=""time"">Kurs vom&nbsp;", 6)
                LStr_Suchtext_Datum_Nach_Datum1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_DatumCloseFlag1Indices", "</span>", 6)
                LStr_Suchtext_Datum_Vor_Zeit2 = "&nbsp;" & LStr_Suchtext_Datum_Vor_Datum1
                LStr_Suchtext_Datum_Vor_Zeit1 = LStr_Suchtext_Datum_Nach_Datum1
                LStr_Suchwaehrung1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_WaehrungOpenFlag1Indices", "", 6)
                LStr_Suchtext_Vor_Wert1 = INIFile.Auslesen("IntradayKursAbfrage", "Consorsbank_WaehrungCloseFlag1Indices", "", 6)

            End If


            Dim LStr_HTMLQuelle As String
            LStr_HTMLQuelle = LKla_IntradayKurse_Favoriten_Inhalt.IntradayConsorsbank

            HelperModul.Info_Zeile("INFO", "lade " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & "(" & LStr_Suchbegriff & ") von CortalConsors.de", "", True)
            Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " lade " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & " (" & LStr_Suchbegriff & ") von CortalConsors.de-Seite", AgentenSpeakIcons.Unsichere_Aktion)

            LTYP_RueckgabeWert.KorrekterDownload = False
            ' Without a stored Consorsbank URL, the initialised result is returned with
            ' KorrekterDownload False and no message.
            If IsNothing(LStr_HTMLQuelle) = False Then
                If LStr_HTMLQuelle <> "" Then

                    Dim LStr_Inhalt As String = Internet_Readfile(LStr_HTMLQuelle, Protokoll)
                    HelperModul.Info_Zeile("INFO", "prüfe " & LKla_IntradayKurse_Favoriten_Inhalt.AKTIE & "(" & LStr_Suchbegriff & ")", "", True)

                    Dim LBoo_URL_gefunden As Boolean = False
                    If LeftS(LStr_Inhalt, 6) = "<HTML>" Then LBoo_URL_gefunden = True
                    If LeftS(LStr_Inhalt, 9) = "<!DOCTYPE" Then LBoo_URL_gefunden = True
                    If Trim(LStr_Inhalt) = "" Then LBoo_URL_gefunden = False
                    If LBoo_URL_gefunden Then
                        'Kassenkurs exisitert
                        If LInt_AktienArt = 0 Or LInt_AktienArt = 1 Then
                            LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchOpen) 'Suche innerhalb der Datei
                        ElseIf LInt_AktienArt = 8 Then
                            LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchOpen) 'Suche innerhalb der Datei
                        End If
                        If LInt_Position > 0 Then
                            LInt_Position_Ende = InStr(LInt_Position, LStr_Inhalt, LStr_SuchClose) 'Suche innerhalb der Datei
                            ' Takes the text between the open and the close marker. If the close
                            ' marker is not found, Ende is 0, the length goes negative and Mid
                            ' throws into the handler.
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + LStr_SuchOpen.Length, LInt_Position_Ende - LInt_Position - LStr_SuchOpen.Length)

                        End If


                        If LInt_Position > 0 Then
                            'letzten WertKauf als Close...

                            LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, "vblf", ""))
                            LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, "&", ""))
                            LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, " ", ""))
                            LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ".", "")) 'Unten entfernen und unten aus Punkt Komma machen
                            LTYP_RueckgabeWert.KursClose = Trim(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))

                            LTYP_RueckgabeWert.KursClose = Str(CDbl(Val(LTYP_RueckgabeWert.KursClose)))
                            LTYP_RueckgabeWert.KursOpen = ""

                            LTYP_RueckgabeWert.KursHigh = ""
                            LTYP_RueckgabeWert.KursLow = ""
                            LTYP_RueckgabeWert.Umsatz = ""
                            LTYP_RueckgabeWert.Uhrzeit = ""
                            LTYP_RueckgabeWert.Datum = ""

                            'Währung
                            If LStr_Suchwaehrung1 <> "" Then

                                LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchwaehrung1) 'Suche innerhalb der Datei
                                If LInt_Position > 0 Then
                                    LInt_Position_Ende = InStr(LInt_Position, LStr_Inhalt, LStr_Suchtext_Vor_Wert1) 'Suche innerhalb der Datei
                                    LTYP_RueckgabeWert.Waehrung = Mid(LStr_Inhalt, LInt_Position + LStr_Suchwaehrung1.Length, LInt_Position_Ende - LInt_Position - LStr_Suchwaehrung1.Length)
                                End If
                            Else
                                LTYP_RueckgabeWert.Waehrung = LKla_IntradayKurse_Favoriten_Inhalt.WAEHRUNG
                            End If


                            'Datum für Aktie handeln
                            If LInt_AktienArt = 1 Or LInt_AktienArt = 2 Then
                                LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Datum_Vor_Datum1) 'Suche innerhalb der Datei
                                If LInt_Position > 0 Then
                                    LInt_Position_Ende = InStr(LInt_Position, LStr_Inhalt, LStr_Suchtext_Datum_Nach_Datum1) 'Suche innerhalb der Datei
                                    LTYP_RueckgabeWert.Datum = Mid(LStr_Inhalt, LInt_Position + LStr_Suchtext_Datum_Vor_Datum1.Length, LInt_Position_Ende - LInt_Position - LStr_Suchtext_Datum_Vor_Datum1.Length)
                                End If
                                LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Datum_Vor_Zeit2) 'Suche innerhalb der Datei
                                If LInt_Position > 0 Then
                                    LInt_Position_Ende = InStr(LInt_Position, LStr_Inhalt, LStr_Suchtext_Datum_Vor_Zeit1) 'Suche innerhalb der Datei
                                    LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Inhalt, LInt_Position + LStr_Suchtext_Datum_Vor_Zeit2.Length, LInt_Position_Ende - LInt_Position - LStr_Suchtext_Datum_Vor_Zeit2.Length)

                                End If
                            Else
                                'Datum für Index handeln

                                'Neues Format: siehe Lufthansa ...
                                LInt_Position = InStr(1, LStr_Inhalt, LStr_Suchtext_Datum_Vor_Datum1) 'Suche innerhalb der Datei
                                If LInt_Position > 0 Then
                                    ' Index pages show date and time as "dd.MM.yyyy&nbsp;HH:mm"
                                    ' after the marker. The date is the next 10 characters. The
                                    ' time starts 16 characters after the marker end: 10 for the
                                    ' date plus 6 for "&nbsp;".
                                    LTYP_RueckgabeWert.Datum = Mid(LStr_Inhalt, LInt_Position + LStr_Suchtext_Datum_Vor_Datum1.Length, 10)
                                    LTYP_RueckgabeWert.Uhrzeit = Mid(LStr_Inhalt, LInt_Position + LStr_Suchtext_Datum_Vor_Datum1.Length + 11 + 5, 5)
                                End If

                            End If
                            LTYP_RueckgabeWert.KorrekterDownload = True
                        Else
                            LTYP_RueckgabeWert.KorrekterDownload = False
                        End If
                    Else
                        LTYP_RueckgabeWert.KorrekterDownload = Download_Fehler_Heute()
                    End If

                End If
            End If




        Catch ex As Exception
            Anzeige("ERROR", "Intraday_Kurs_Abfrage/CortalConsors", ex, ex.Message, True, True)
        End Try
        Return LTYP_RueckgabeWert

    End Function


    ''' <summary>
    ''' lädt Kurse von Finanzen.net
    ''' </summary>
    Function Intraday_Kurs_Abfrage_FinanzenNet(LStr_Suchbegriff As String _
                                               , LStr_Aktienname As String _
                                               , LInt_AktienArt As Integer _
                                               , Protokoll As FIMANProtokoll) As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        Dim LTYP_RueckgabeWert As TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE = New TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
        LTYP_RueckgabeWert = KursInit(LTYP_RueckgabeWert)


        Dim LStr_SuchOpen As String = ""
        Dim LStr_SuchClose As String = ""
        Dim LStr_Suchtext_Datum_Vor As String = ""
        Dim LStr_Suchtext_Zeit_Nach As String = ""
        Dim LStr_Suchwaehrung1 As String = ""
        Dim LStr_Suchwaehrung2 As String = ""
        Dim LInt_Position As Integer = 0
        Dim LStr_Hilfsstring As String = ""
        Dim LInt_Position_Beginn As Integer = 0
        Dim LInt_Position_Ende As Integer = 0
        Dim LInt_Anzahl_WerteReihe As Integer = 0
        Dim ZaehlerKurspruefung As Integer = 0
        Dim LStr_SuchTextAnbieter_Start As String = ""
        Dim LStr_SuchTextDebug As String = ""
        Dim LStr_Vor_Wert As String = ""
        Dim LStr_Aktie_Open_Kurs As String = ""
        Dim LStr_Aktie_Open_Datum As String = ""
        Dim LStr_Aktie_Open_Uhrzeit As String = ""
        Dim LStr_Aktie_Close_Kurs As String = ""
        Dim LStr_Aktie_Close_Datum As String = ""
        Dim LStr_Aktie_Close_Uhrzeit As String = ""
        Dim LInt_Zeit_Beginn As Integer = 0


        Try

            LStr_SuchTextAnbieter_Start = GStr_Anbieter_Kurse_Link4

            LStr_SuchOpen = INIFile.Auslesen("IntradayKursAbfrage", "Finanzen_net_ValueFlag1", "<col width=""33%""></colgroup><tr><th class=""noBL""><br>", 6)
            LStr_SuchClose = INIFile.Auslesen("IntradayKursAbfrage", "Finanzen_net_ValueFlag2", "<th class=""noBL coR""><br>", 6)

            LStr_Suchtext_Datum_Vor = INIFile.Auslesen("IntradayKursAbfrage", "Finanzen_net_DatumFlag1", "Kursdatum</strong></td><td>", 6)
            LStr_Suchtext_Zeit_Nach = INIFile.Auslesen("IntradayKursAbfrage", "Finanzen_net_ZeitFlag1", "Kurszeit</strong></td><td class=""boR"">", 6)

            ' Unlike the other sources, no link end is appended after the search term.
            Dim LStr_SuchText As String = LStr_SuchTextAnbieter_Start & LStr_Suchbegriff
            HelperModul.Info_Zeile("INFO", "lade " & LStr_Aktienname & " (" & LStr_Suchbegriff & ") von Finanzen.net-Seite ", "", True)
            Hauptprotokoll_anzeigen("AktienBoerseHeute", Protokoll, " lade " & LStr_Aktienname & " (" & LStr_Suchbegriff & ") von Finanzen.net-Seite", AgentenSpeakIcons.Unsichere_Aktion)

            LTYP_RueckgabeWert.KorrekterDownload = False

            Dim LStr_Inhalt As String = Internet_Readfile(LStr_SuchText, Protokoll)
            If DataInService(LStr_Inhalt) Then
                HelperModul.Info_Zeile("INFO", "prüfe " & LStr_Aktienname & "(" & LStr_Suchbegriff & ")", "", True)
                Dim LBoo_URL_gefunden As Boolean = False
                If LeftS(LStr_Inhalt, 6) = "<HTML>" Then LBoo_URL_gefunden = True
                If LeftS(LStr_Inhalt, 9) = "<!DOCTYPE" Then LBoo_URL_gefunden = True
                If Trim(LStr_Inhalt) = "" Then LBoo_URL_gefunden = False
                If LBoo_URL_gefunden Then
                    'Kassenkurs exisitert
                    LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchOpen) 'Suche innerhalb der Datei
                    ZaehlerKurspruefung = 1
                    LTYP_RueckgabeWert.KorrekterDownload = False
                    If LInt_Position > 0 Then

                        If ZaehlerKurspruefung = 1 Then
                            LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_SuchOpen), 12)
                        End If
                        ' The comma becomes the decimal point before Val, which reads up to the
                        ' first non-numeric character of the 12-character slice.
                        LTYP_RueckgabeWert.KursClose = Str(CDbl(Val(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))))
                        LTYP_RueckgabeWert.KorrekterDownload = True
                    Else
                        LInt_Position = InStr(1, LStr_Inhalt, LStr_SuchClose) 'Suche innerhalb der Datei
                        ZaehlerKurspruefung = 2
                        LTYP_RueckgabeWert.KorrekterDownload = False
                        If LInt_Position > 0 Then
                            If ZaehlerKurspruefung = 2 Then
                                LTYP_RueckgabeWert.KursClose = Mid(LStr_Inhalt, LInt_Position + Len(LStr_SuchClose), 12)
                            End If
                            LTYP_RueckgabeWert.KursClose = Str(CDbl(Val(Replace(LTYP_RueckgabeWert.KursClose, ",", "."))))
                            LTYP_RueckgabeWert.KorrekterDownload = True
                        End If
                    End If


                    'Datum für Aktie handeln

                    LInt_Position_Beginn = 1

                    LInt_Position = InStr(LInt_Position_Beginn, LStr_Inhalt, LStr_Suchtext_Datum_Vor) 'Suche innerhalb der Datei
                    If LInt_Position > 0 Then

                        LStr_Hilfsstring = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Datum_Vor), 17)

                        ' The date needs dots at positions 3 and 6 and is taken as 10 characters,
                        ' in the form "dd.MM.yyyy".
                        If Mid(LStr_Hilfsstring, 3, 1) = "." And Mid(LStr_Hilfsstring, 6, 1) = "." Then
                            'Datum mit vollem Jahr
                            LTYP_RueckgabeWert.Datum = LeftS(LStr_Hilfsstring, 10)
                        Else
                            ' A date or time that cannot be read marks the whole result failed
                            ' even when a price was found. Nothing later sets the flag back to
                            ' True.
                            LTYP_RueckgabeWert.Datum = ""
                            LTYP_RueckgabeWert.KorrekterDownload = False
                        End If
                    Else
                        LTYP_RueckgabeWert.Datum = ""
                        LTYP_RueckgabeWert.KorrekterDownload = False
                    End If

                    'Uhrzeit

                    LInt_Zeit_Beginn = 1
                    LInt_Position = InStr(LInt_Zeit_Beginn, LStr_Inhalt, LStr_Suchtext_Zeit_Nach) 'Suche innerhalb der Datei
                    If LInt_Position > 0 Then

                        LStr_Hilfsstring = Mid(LStr_Inhalt, LInt_Position + Len(LStr_Suchtext_Zeit_Nach), 17)

                        ' The time needs colons at 3 and 6 ("HH:mm:ss"); only "HH:mm" is kept.
                        If Mid(LStr_Hilfsstring, 3, 1) = ":" And Mid(LStr_Hilfsstring, 6, 1) = ":" Then
                            LTYP_RueckgabeWert.Uhrzeit = LeftS(LStr_Hilfsstring, 5)
                        Else
                            LTYP_RueckgabeWert.Uhrzeit = ""
                            LTYP_RueckgabeWert.KorrekterDownload = False
                        End If
                    Else
                        LTYP_RueckgabeWert.Uhrzeit = ""
                        LTYP_RueckgabeWert.KorrekterDownload = False
                    End If
                Else
                    LTYP_RueckgabeWert.KorrekterDownload = Download_Fehler_Heute()
                End If
            Else
                'Absturz des Internets abfangen...
                HelperModul.Info_Zeile("WARNING", "Die Seite " & LStr_SuchText & " kann nicht geladen werden.", "", False)
                LTYP_RueckgabeWert.Uhrzeit = ""
                LTYP_RueckgabeWert.KorrekterDownload = False
            End If


        Catch ex As Exception

            Anzeige("ERROR", "Intraday_Kurs_Abfrage/Finanzen.net", ex, ex.Message, True, True)
        End Try

        Return LTYP_RueckgabeWert
    End Function

    ''' <summary>
    ''' Kursdaten von einem Tag lesen
    ''' </summary>
    Function Intraday_Kurs_Abfrage_Workstation(LStr_Datum As String, Aktienwert As FIMANAktienKurs, LEnu_Datenquelle As ENU_DATENQUELLE) As List(Of FIMANAktienKurs)
        Dim Akt_Kurse As New List(Of FIMANAktienKurs)
        ' LStr_Datum must start with a 10-character date that CDate accepts in the current
        ' culture; otherwise CDate throws, and there is no handler here. The day runs from 00:00
        ' to 23:59.
        Dim LDat_Datum_Start As DateTime = CDate(LeftS(LStr_Datum, 10) & " 00:00")
        Dim LDat_Datum_Ende As DateTime = CDate(LeftS(LStr_Datum, 10) & " 23:59")
        Akt_Kurse = Aktien_Modul.Intraday_TagesKurse_Laden(GSQLServer, Aktienwert, LDat_Datum_Start, LDat_Datum_Ende)
        Return Akt_Kurse
    End Function
    ''' <summary>
    ''' For TEXTDATEI the values go only into GT_Boerse_heute_Abfrage and the returned list stays
    ''' empty. For DATENBANK the list holds the quotes of that day.
    ''' </summary>
    Public Function Intraday_Kurs_Abfrage_Workstation(LStr_Datum As String, LStr_AktienName As String, LInt_AktienNr As Integer, LEnu_Datenquelle As ENU_DATENQUELLE) As List(Of FIMANAktienKurs)
        Dim LStr_Inhalt As String
        Dim Akt_Kurse As New List(Of FIMANAktienKurs)
        ' Close, open and date are reset. High, low and volume keep their earlier values when the
        ' file has no line for them.
        GT_Boerse_heute_Abfrage.KURSCLOSE = 0
        GT_Boerse_heute_Abfrage.KURSOPEN = 0
        GT_Boerse_heute_Abfrage.DATUM = Now

        If LEnu_Datenquelle = ENU_DATENQUELLE.TEXTDATEI Then
            If Disk_Test(GStr_AktienIntraday_Pfad, LStr_AktienName & ".txt", GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) = True Then
                Dim LInt_Datei_Nummer As Integer
                LInt_Datei_Nummer = FreeFile()
                Try
                    FileOpen(LInt_Datei_Nummer, QualifyPath(GStr_AktienIntraday_Pfad) & LStr_AktienName & ".txt", OpenMode.Input _
                             , OpenAccess.Read, OpenShare.Default, -1) 'Datei öffnen
                    Lock(LInt_Datei_Nummer)
                    ' Each "key=value" line sets one field, and a later line for the same field
                    ' overwrites an earlier one. "Intraday_Abfrage_Kurs=" and
                    ' "Intraday_Abfrage_KursClose=" both set the close. Val expects a dot as the
                    ' decimal separator, and the dates go through CDate in the current culture.
                    While EOF(LInt_Datei_Nummer) = False
                        LStr_Inhalt = LineInput((LInt_Datei_Nummer))
                        If LeftS(LStr_Inhalt, 22) = "Intraday_Abfrage_Kurs=" Then
                            GT_Boerse_heute_Abfrage.KURSCLOSE = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 22))
                        ElseIf LeftS(LStr_Inhalt, 27) = "Intraday_Abfrage_KursClose=" Then
                            GT_Boerse_heute_Abfrage.KURSCLOSE = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 27))
                        ElseIf LeftS(LStr_Inhalt, 27) = "Intraday_Abfrage_DatumLang=" Then
                            GT_Boerse_heute_Abfrage.DATUM = CDate(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 27))
                        ElseIf LeftS(LStr_Inhalt, 23) = "Intraday_Abfrage_Datum=" Then
                            GT_Boerse_heute_Abfrage.DATUM = CDate(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 23))
                        ElseIf LeftS(LStr_Inhalt, 26) = "Intraday_Abfrage_KursOpen=" Then
                            GT_Boerse_heute_Abfrage.KURSOPEN = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 26))
                        ElseIf LeftS(LStr_Inhalt, 26) = "Intraday_Abfrage_KursHigh=" Then
                            GT_Boerse_heute_Abfrage.KURSHIGH = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 26))
                        ElseIf LeftS(LStr_Inhalt, 25) = "Intraday_Abfrage_KursLow=" Then
                            GT_Boerse_heute_Abfrage.KURSLOW = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 25))
                        ElseIf LeftS(LStr_Inhalt, 24) = "Intraday_Abfrage_Umsatz=" Then
                            GT_Boerse_heute_Abfrage.UMSATZ = Val(RightS(LStr_Inhalt, Len(LStr_Inhalt) - 24))
                        End If
                    End While
                    Unlock(LInt_Datei_Nummer)
                Catch ex As Exception
                    Anzeige("ERROR", "Intraday_Kurs_Abfrage_Workstation", ex, ex.Message, True)
                End Try
                ' Closed outside the Try, so the file is closed even after a read error.
                FileClose(LInt_Datei_Nummer)
            Else
                'FALSCHER PFAD nicht berücksichtigen
            End If
        ElseIf LEnu_Datenquelle = ENU_DATENQUELLE.DATENBANK Then
            Dim LDat_Datum_Start As DateTime = CDate(LeftS(LStr_Datum, 10) & " 00:00")
            Dim LDat_Datum_Ende As DateTime = CDate(LeftS(LStr_Datum, 10) & " 23:59")
            Akt_Kurse = FIMANAktienKurs.Intraday_TagesKurse_Laden(LInt_AktienNr, LDat_Datum_Start, LDat_Datum_Ende, GSQLServer, GMandant)
        End If
        Return Akt_Kurse
    End Function

    ''' <summary>
    ''' Runs the news update only for role 0 or 1, and only when called with the server flag set.
    ''' RSS feeds are loaded first, then the providers listed in Newsanbieter.nal.
    ''' </summary>
    Sub Boerse_heute_News_abfragen(LBoo_Intraday_Update_Rolle_Server As Boolean _
                                   , Protokoll As FIMANProtokoll _
                                   , Browser As WebBrowser _
                                   , LSQLServer As SQLDatenbank)
        Try

            If GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 0 _
            Or GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 1 Then
                Dim LStr_mandant1 As String
                ' The INI section carries the Mandant name: Mandant "A" reads section
                ' "Mandant-A-Fenster", and an empty name reads "Fenster".
                If GStr_Mandant_Name <> "" Then
                    'Mandant für INI-Datei erzeugen
                    LStr_mandant1 = "Mandant-" & GStr_Mandant_Name & "-"
                Else
                    LStr_mandant1 = ""
                End If
                If LBoo_Intraday_Update_Rolle_Server = True Then
                    ' Defaults to True when the key is absent.
                    If INIFile.Auslesen(LStr_mandant1 & "Fenster", "INTRADAY_DarstellenNachrichten", True, 0) Then
                        'News aus Online-Zeitung einlesen

                        Internet_Kurs_Modul.Download_RSS(LSQLServer, Protokoll, Hauptmenue_MDIForm.LvImportListe)

                        Intraday_News_Download(Protokoll, ImportFenster.Intraday_NewsQuellen, Browser, LSQLServer)
                        'Dabei können noch andere Newsquellen in einer INI-Datei hinzugefügt werden.
                        'Newsanbieter.nal (Newsanbieterliste)
                        'Kopfdatei: NEWSANBIETER_CONFIG
                        'Format
                        'Zeile 1: NEWSANBIETER_CONFIG
                        'Zeile 2: Tag: <div class="feed-letter-list">
                        'Zeile 3: usw.
                    End If
                End If
            Else
                Info_Zeile("INFO", "kein Nachrichten-Update, da nur Workstation-Update")
            End If

        Catch ex As Exception
            Anzeige("ERROR", "Intraday_News_abfragen", ex, ex.Message)
        End Try

    End Sub


End Module
