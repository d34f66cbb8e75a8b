Imports System.Net

''' <summary>
''' Internet access of the program: proxy and provider settings, reading a web address into a
''' string, the list of saved web pages, and opening pages in the program's browser or outside.
''' Settings are kept in the user profile (profile 4) under "Internet".
''' </summary>
Public Module Internet_Modul

    Public Const GCInt_Anbieter_Max As Integer = 50
    Public Const GCInt_Seiten_Max As Integer = 100

    Public Structure Internet_Seite
        Dim NAME As String
        Dim URL As String
    End Structure

    Public GStr_Internet_ProxyName As String = ""
    Public GStr_Internet_ProxyPort As String = ""
    Public GStr_Internet_ProxyUserName As String = ""
    Public GStr_Internet_ProxyKennwort As String = ""
    Public GStr_Internet_ProxyDomain As String = ""
    Public GBoo_Internet_Proxy_nutzen As Boolean
    Public GBoo_Internet_ProxyKennwort_benutzen As Boolean

    Public GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(GCInt_Anbieter_Max) As Boolean
    Public GT_Str_InternetOnline_Text_Anbieter(GCInt_Anbieter_Max) As String
    Public GBoo_InternetOnline_Option_Online_Kurse_Aktivierung As Boolean
    Public GBoo_OnlineUpdate As Boolean

    Public GT_Internet_Offline_Seiten(GCInt_Seiten_Max) As Internet_Seite
    Public GInt_Internet_Seiten_Anzahl As Integer
    Public GStr_Internet_News_nächste_Datei_DB As String = ""

    Public Sub Parameter_Proxy_laden()
        GStr_Internet_ProxyName = INIFile.Auslesen("Internet", "ProxyName", "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GStr_Internet_ProxyPort = INIFile.Auslesen("Internet", "ProxyPort", "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GStr_Internet_ProxyUserName = INIFile.Auslesen("Internet", "ProxyUserName", "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GStr_Internet_ProxyKennwort = INIFile.Auslesen("Internet", "ProxyKennwort", "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GStr_Internet_ProxyDomain = INIFile.Auslesen("Internet", "ProxyDomain", "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GBoo_Internet_Proxy_nutzen = INIFile.Auslesen("Internet", "Proxy_nutzen", False, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        GBoo_Internet_ProxyKennwort_benutzen = INIFile.Auslesen("Internet", "ProxyKennwort_benutzen", False, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
    End Sub

    Public Sub Parameter_Proxy_speichern()
        INIFile.Schreiben("Internet", "ProxyName", GStr_Internet_ProxyName, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "ProxyPort", GStr_Internet_ProxyPort, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "ProxyUserName", GStr_Internet_ProxyUserName, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "ProxyKennwort", GStr_Internet_ProxyKennwort, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "ProxyDomain", GStr_Internet_ProxyDomain, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "Proxy_nutzen", GBoo_Internet_Proxy_nutzen, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        INIFile.Schreiben("Internet", "ProxyKennwort_benutzen", GBoo_Internet_ProxyKennwort_benutzen, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
    End Sub

    ''' <summary>Which providers are switched on (the settings page shows only those).</summary>
    Public Sub Parameter_FIMAN_Anbieter_laden()
        For LInt_Nr = 0 To GCInt_Anbieter_Max
            GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(LInt_Nr) = INIFile.Auslesen("Internet", "Anbieter_" & LInt_Nr, False, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        Next
    End Sub

    Public Sub Parameter_FIMAN_Anbieter_speichern()
        For LInt_Nr = 0 To GCInt_Anbieter_Max
            INIFile.Schreiben("Internet", "Anbieter_" & LInt_Nr, GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(LInt_Nr), INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        Next
    End Sub

    Public Sub Optionen_Aktivierung_laden()
        GBoo_InternetOnline_Option_Online_Kurse_Aktivierung = INIFile.Auslesen("Internet", "Online_Kurse_Aktivierung", False, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
    End Sub

    ''' <summary>The saved web pages (name and address) of the program's browser.</summary>
    Public Sub Internet_Pfade_laden()
        GInt_Internet_Seiten_Anzahl = Math.Min(INIFile.Auslesen("Internet", "Seiten_Anzahl", 0, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4), GCInt_Seiten_Max)
        For LInt_Nr = 0 To GCInt_Seiten_Max
            GT_Internet_Offline_Seiten(LInt_Nr).NAME = If(LInt_Nr <= GInt_Internet_Seiten_Anzahl, INIFile.Auslesen("Internet", "Seite_Name_" & LInt_Nr, "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4), "")
            GT_Internet_Offline_Seiten(LInt_Nr).URL = If(LInt_Nr <= GInt_Internet_Seiten_Anzahl, INIFile.Auslesen("Internet", "Seite_URL_" & LInt_Nr, "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4), "")
        Next
    End Sub

    Public Sub Internet_Pfade_speichern()
        INIFile.Schreiben("Internet", "Seiten_Anzahl", GInt_Internet_Seiten_Anzahl, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        For LInt_Nr = 0 To GInt_Internet_Seiten_Anzahl
            INIFile.Schreiben("Internet", "Seite_Name_" & LInt_Nr, GT_Internet_Offline_Seiten(LInt_Nr).NAME & "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
            INIFile.Schreiben("Internet", "Seite_URL_" & LInt_Nr, GT_Internet_Offline_Seiten(LInt_Nr).URL & "", INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        Next
    End Sub

    Public Sub Internet_Offline_Seiten_laden()
        Internet_Pfade_laden()
    End Sub

    ''' <summary>Reads a web address into a string ("" on error; the error is logged to the protocol or shown).</summary>
    Public Function Internet_Readfile(ByVal LStr_URL As String, Optional ByVal Protokoll As FIMANProtokoll = Nothing, Optional ByVal LBoo_Fehler_anzeigen As Boolean = True) As String
        Try
            Using LWeb As New WebClient()
                LWeb.Encoding = System.Text.Encoding.UTF8
                If GBoo_Internet_Proxy_nutzen AndAlso GStr_Internet_ProxyName <> "" Then
                    Dim LProxy As New WebProxy(GStr_Internet_ProxyName & If(GStr_Internet_ProxyPort <> "", ":" & GStr_Internet_ProxyPort, ""))
                    If GBoo_Internet_ProxyKennwort_benutzen Then LProxy.Credentials = New NetworkCredential(GStr_Internet_ProxyUserName, GStr_Internet_ProxyKennwort, GStr_Internet_ProxyDomain)
                    LWeb.Proxy = LProxy
                End If
                Return LWeb.DownloadString(LStr_URL)
            End Using
        Catch ex As Exception
            If Protokoll IsNot Nothing Then
                HelperModul.iNetReadFile_Fehler("Internet_Readfile", ex.Message, Protokoll, LStr_URL)
            ElseIf LBoo_Fehler_anzeigen Then
                HelperModul.iNetReadFile_Fehler(LStr_URL, "", ex)
            End If
            Return ""
        End Try
    End Function

    Public Function iNetReadFile(ByVal LStr_URL As String, Optional ByVal Protokoll As FIMANProtokoll = Nothing) As String
        Return Internet_Readfile(LStr_URL, Protokoll)
    End Function

    ''' <summary>Writes downloaded text to Pfad+Datei and gives it the time stamp LDou_Datum (OLE date) when set.</summary>
    Public Function Datei_speichern(ByVal LStr_Pfad As String, ByVal LStr_Datei As String, ByVal LStr_Inhalt As String, ByVal LByt_Art As Byte,
                                    ByVal LInt_Zeilen As Integer, ByVal LStr_ErsteZeile As String, ByVal LDou_Datum As Double, ByVal LBoo_AktuellesDatum As Boolean) As Boolean
        Try
            Dim LStr_Datei_Pfad As String = Helper.QualifyPath(LStr_Pfad) & LStr_Datei
            IO.File.WriteAllText(LStr_Datei_Pfad, If(LStr_ErsteZeile <> "", LStr_ErsteZeile & vbCrLf, "") & LStr_Inhalt)
            If Not LBoo_AktuellesDatum AndAlso LDou_Datum > 0 Then IO.File.SetLastWriteTime(LStr_Datei_Pfad, Date.FromOADate(LDou_Datum))
            Return True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datei_speichern", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

    ''' <summary>Opens a web address in the program's browser window.</summary>
    Public Sub Internet_aufrufen(ByVal LStr_Link As String)
        InternetBrowser.MdiParent = Hauptmenue_MDIForm
        InternetBrowser.WindowState = FormWindowState.Maximized
        InternetBrowser.Show()
        InternetBrowser.GoLink(LStr_Link)
    End Sub

    ''' <summary>Opens a web address in the system's browser.</summary>
    Public Sub Internet_extern_aufrufen(ByVal LStr_Link As String)
        Try
            Process.Start(LStr_Link)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_extern_aufrufen", ex, ex.Message & " Link:" & LStr_Link, True, True, False)
        End Try
    End Sub

    ''' <summary>The world map of the stock exchanges (menu "Börsenglobus").</summary>
    Public Sub WeltKarte_aufrufen(ByVal LStr_Boerse As String)
        WeltKarteForm.MdiParent = Hauptmenue_MDIForm
        WeltKarteForm.Show()
    End Sub

End Module
