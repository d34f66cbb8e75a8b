Imports Studio.Core_Tools
Imports FIMAN_PrintListView
Imports adotoolsnet20_adodb = ADODB
Imports FIMANFassade.Microsoft.Office.Interop.Excel 'Ansprechen der Bibliothek
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO
Imports FIMANFassade.Microsoft.Office.Interop
Imports FIMANFassade.Microsoft.Office.Interop.Excel.XlRgbColor
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Script.Services
Imports System.Web.Services
Imports FIMANFassade
Imports System.Data.Odbc
Imports System.ServiceModel
Imports System.Windows.Forms.Ribbon35
Imports System.Speech.Synthesis
Imports Microsoft.VisualBasic.CompilerServices
Imports WindowsFormsApp1

Partial Module Aktien_Modul

    ''' <summary>
    ''' Each path loader falls back to the qualified Boot_EigeneDateien folder of the current client
    ''' when the key is missing from section Intraday. The key must match the spelling used by the
    ''' save routine, or a saved path is never read back.
    ''' </summary>
    Public Function Parameter_Intraday_MsciCom_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "MsciCom_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    ''' <summary>
    ''' The key is spelled n-tv.de_Pfad, with a hyphen and a dot, unlike the other path keys. Any
    ''' writer must use the same spelling.
    ''' </summary>
    Public Function Parameter_Intraday_NtvDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "n-tv.de_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_WaehrungsanbieterEDB_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "WaehrungsanbieterEDB_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_BoerseFrankfurtDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "BoerseFrankfurtDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_ArivaDe_Indexes_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "ArivaDe_Indexes_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_OnvistaDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "OnvistaDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_Marketstack_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "Marketstack_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_Leeway_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "Leeway_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_MarketstackTickerdatei_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        ' Unlike the other path keys, the default here names a file: TickerListe.txt appended to
        ' the qualified documents folder.
        LStr_Pfad = INIFile.Auslesen("Intraday", "MarketstackTickerdatei_Pfad", QualifyPath(GMandant.Boot_EigeneDateien) & "TickerListe.txt", 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_Marketstack_AccessKey_laden() As String
        Dim LStr_AccessKey As String = ""
        ' The default is an empty string, so callers get "" when no key was stored and must treat
        ' that as unset.
        LStr_AccessKey = INIFile.Auslesen("Intraday", "Marketstack_AccessKey", "", 1)

        Return LStr_AccessKey
    End Function

    Public Function Parameter_Intraday_Leeway_AccessKey_laden() As String
        Dim LStr_AccessKey As String = ""
        LStr_AccessKey = INIFile.Auslesen("Intraday", "Leeway_AccessKey", "", 1)

        Return LStr_AccessKey
    End Function


    Public Function Parameter_Intraday_Leeway_Segment_laden() As String
        Dim LStr_Segment As String = ""
        LStr_Segment = INIFile.Auslesen("Intraday", "Leeway_Segment", "", 1)

        Return LStr_Segment
    End Function

    ''' <summary>
    ''' The default is empty here, while the import country and exchange below fall back to fixed
    ''' values.
    ''' </summary>
    Public Function Parameter_Intraday_Leeway_Land_laden() As String
        Dim LStr_Land As String = ""
        LStr_Land = INIFile.Auslesen("Intraday", "Leeway_Land", "", 1)

        Return LStr_Land
    End Function

    Public Function Parameter_Intraday_Leeway_LandImport_laden() As String
        Dim LStr_Land As String = ""
        ' Germany applies only when Leeway_LandImport is absent from the file. A stored empty
        ' value is returned as stored.
        LStr_Land = INIFile.Auslesen("Intraday", "Leeway_LandImport", "Germany", 1)

        Return LStr_Land
    End Function
    Public Function Parameter_Intraday_Leeway_ExchangeImport_laden() As String
        ' XETRA is the fallback exchange when the key is missing, the same fallback as
        ' Marketstack_Exchange.
        Dim LStr_Land As String = ""
        LStr_Land = INIFile.Auslesen("Intraday", "Leeway_ExchangeImport", "XETRA", 1)

        Return LStr_Land
    End Function

    Public Function Parameter_Intraday_Leeway_MaximaleAnzahl_laden() As String
        Dim LStr_MaximaleAnzahl As String = ""
        ' This is returned as a string with default "1". Callers must convert it to a number
        ' themselves.
        LStr_MaximaleAnzahl = INIFile.Auslesen("Intraday", "Leeway_MaximaleAnzahl", "1", 1)

        Return LStr_MaximaleAnzahl
    End Function


    ''' <summary>
    ''' XETRA is returned when Marketstack_Exchange has never been saved.
    ''' </summary>
    Public Function Parameter_Intraday_Marketstack_Exchange_laden() As String
        Dim LStr_Exchange As String = ""
        LStr_Exchange = INIFile.Auslesen("Intraday", "Marketstack_Exchange", "XETRA", 1)

        Return LStr_Exchange
    End Function

    Public Function Parameter_Intraday_FinanzenNet_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "FinanzenNet_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_FinanznachrichtenDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""
        LStr_Pfad = INIFile.Auslesen("Intraday", "FinanznachrichtenDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    ''' <summary>
    ''' The key must stay identical to the one read in
    ''' Parameter_Intraday_CortalConsorsDe_Pfad_laden.
    ''' </summary>
    Public Sub Parameter_Intraday_CortalConsorsDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "CortalConsorsDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_DownloadYahooDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "DownloadYahooDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_FinanznachrichtenDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "FinanznachrichtenDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_BoerseFrankfurtDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "BoerseFrankfurtDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_OnvistaDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "OnvistaDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_Marketstack_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Marketstack_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_Leeway_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_Pfad", LStr_Pfad, 1)
    End Sub

    ''' <summary>
    ''' This writes the ticker file path that Parameter_Intraday_MarketstackTickerdatei_Pfad_laden
    ''' reads. When nothing is saved, the loader uses TickerListe.txt as its default.
    ''' </summary>
    Public Sub Parameter_Intraday_MarketstackTickerdatei_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "MarketstackTickerdatei_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_Marketstack_AccessKey_speichern(ByVal LStr_AccessKey As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Marketstack_AccessKey", LStr_AccessKey, 1)
    End Sub

    Public Sub Parameter_Intraday_Leeway_AccessKey_speichern(ByVal LStr_AccessKey As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_AccessKey", LStr_AccessKey, 1)
    End Sub


    Public Sub Parameter_Intraday_Leeway_Segment_speichern(ByVal LStr_Segment As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_Segment", LStr_Segment, 1)
    End Sub

    Public Sub Parameter_Intraday_Leeway_Land_speichern(ByVal LStr_Land As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_Land", LStr_Land, 1)
    End Sub

    Public Sub Parameter_Intraday_Leeway_LandImport_speichern(ByVal LStr_Land As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_LandImport", LStr_Land, 1)
    End Sub

    Public Sub Parameter_Intraday_Leeway_ExchangeImport_speichern(ByVal LStr_Exchange As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_ExchangeImport", LStr_Exchange, 1)
    End Sub

    ''' <summary>
    ''' The value is the maximum count that Parameter_Intraday_Leeway_MaximaleAnzahl_laden reads
    ''' back. It is stored as given, without conversion.
    ''' </summary>
    Public Sub Parameter_Intraday_Leeway_MaximaleAnzahl_speichern(ByVal LStr_AccessKey As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Leeway_MaximaleAnzahl", LStr_AccessKey, 1)
    End Sub

    Public Sub Parameter_Intraday_Marketstack_Exchange_speichern(ByVal LStr_Exchange As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "Marketstack_Exchange", LStr_Exchange, 1)
    End Sub

    Public Sub Parameter_Intraday_FinanzenNet_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "FinanzenNet_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_ArivaDe_Indexes_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "ArivaDe_Indexes_Pfad", LStr_Pfad, 1)
    End Sub

    Public Sub Parameter_Intraday_KurseDe_Pfad_speichern(ByVal LStr_Pfad As String)
        Dim I As Integer = 0
        I = INIFile.Schreiben("Intraday", "KurseDe_Pfad", LStr_Pfad, 1)
    End Sub

    Public Function Parameter_Intraday_DownloadYahooDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""

        LStr_Pfad = INIFile.Auslesen("Intraday", "DownloadYahooDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_CortalConsorsDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""

        LStr_Pfad = INIFile.Auslesen("Intraday", "CortalConsorsDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Function Parameter_Intraday_KurseDe_Pfad_laden() As String
        Dim LStr_Pfad As String = ""

        LStr_Pfad = INIFile.Auslesen("Intraday", "KurseDe_Pfad", QualifyPath(GMandant.Boot_EigeneDateien), 1)

        Return LStr_Pfad
    End Function

    Public Sub Parameter_Intraday_Kurse_laden()

        ' The default is False when the key is absent. Parameter_Intraday_Kurse_speichern writes
        ' the value back under the same key.
        GBoo_Intraday_alte_Kurse_loeschen = INIFile.Auslesen("Intraday", "Intraday_alte_Kurse_loeschen", False, 1)

    End Sub

    ''' <summary>
    ''' Window settings live in section Fenster with trailing argument 0. The Intraday section keys
    ''' above use 1 on both read and write, and each key's load and save must use the same argument.
    ''' </summary>
    Public Sub Parameter_Intraday_laden()

        'Finanznachrichten-Fenster
        GInt_Internet_Export_Datei_erstellen = INIFile.Auslesen("Fenster", "Intraday_ExportInternet_Datei_erstellen", 1, 0)
        GBoo_Internet_ProxyKennwort_benutzen = INIFile.Auslesen("Fenster", "Intraday_News_aktualisieren", False, 0)
        ' Both receive settings default to 1 when their key is missing.
        GInt_Internet_empfangen = INIFile.Auslesen("Fenster", "Intraday_Internet_empfangen", 1, 0)
        GInt_Internet_Kurse_aktualisieren = INIFile.Auslesen("Fenster", "Intraday_InternetKurse_empfangen", 1, 0)
        GBoo_Internet_ProxyKennwort_benutzen = INIFile.Auslesen("Fenster", "Intraday_InternetProxy_benutzen", False, 0)
        GInt_Berechnungen_Vergleich_DB_Vortag = INIFile.Auslesen("Fenster", "Intraday_VideotextKurs_Vergleich", 0, 0)
        'SPI-251
        GInt_Internet_Provider_Wahl = INIFile.Auslesen("Fenster", "fnet_Quelle", 2, 0)

        'SPI-254
        GInt_Internet_Lademethode = INIFile.Auslesen("Fenster", "Internet_Lademethode", 1, 0)

    End Sub

    Public Sub Parameter_Intraday_Kurse_speichern()
        Dim I As Integer = 0

        ' The Boolean is written directly and read back in Parameter_Intraday_Kurse_laden.
        I = INIFile.Schreiben("Intraday", "Intraday_alte_Kurse_loeschen", GBoo_Intraday_alte_Kurse_loeschen, 1)

    End Sub

    ''' <summary>
    ''' Each key written here must match its read in Parameter_Intraday_laden, or the saved value is
    ''' not picked up on the next load.
    ''' </summary>
    Public Sub Parameter_Intraday_speichern()

        'Fenster Finanznachrichten
        Dim I As Integer = INIFile.Schreiben("Fenster", "Intraday_Internet_empfangen", GInt_Internet_empfangen, 0)
        I = INIFile.Schreiben("Fenster", "Intraday_InternetKurse_empfangen", GInt_Internet_Kurse_aktualisieren, 0)
        I = INIFile.Schreiben("Fenster", "Intraday_InternetProxy_benutzen", GBoo_Internet_ProxyKennwort_benutzen, 0)
        I = INIFile.Schreiben("Fenster", "Intraday_VideotextKurs_Vergleich", GInt_Berechnungen_Vergleich_DB_Vortag, 0)
        'SPI-254
        I = INIFile.Schreiben("Fenster", "Internet_Lademethode", GInt_Internet_Lademethode, 0)
        'SPI-251
        I = INIFile.Schreiben("Fenster", "fnet_Quelle", GInt_Internet_Provider_Wahl, 0)

    End Sub


    ''' <summary>
    ''' Returns the LOESCHSCHUTZ flag of the share found by the search text on the given server. It
    ''' returns False when the lookup finds nothing.
    ''' </summary>
    Public Function LoeschSchutzSuche(LStr_Such As String, LSQLServer As SQLDatenbank) As Boolean
        Dim Gefunden As Boolean
        Dim objAktienName As New FIMANAktienName()

        objAktienName = Aktienname_readSuchtext(LStr_Such, LSQLServer)
        ' When no share matches the search text, Gefunden keeps its default False, so an unknown
        ' name counts as not delete-protected.
        If objAktienName IsNot Nothing Then
            Gefunden = objAktienName.LOESCHSCHUTZ
        End If
        Return Gefunden
    End Function


    ''' <summary>
    ''' The result is exactly what Datenbank_Check returns for LSQLServer and LBoo_Neuanlage. The
    ''' False assigned first is always overwritten.
    ''' </summary>
    Public Function Tabelle_KursDatenbank_Testen(LBoo_Export As Boolean, LSQLServer As SQLDatenbank, lbFehler As ListBox, LBoo_Neuanlage As Boolean) As Boolean
        'hier werden alle Datenfelder der Kursdatenbank geprueft
        Tabelle_KursDatenbank_Testen = False
        ' The info line is written before the check, so it already appears when the check fails.
        Info_Zeile("INFO", "Prüfe, ob alle Datenfelder in der Kurs-Datenbank vorhanden sind.", "", False)

        Tabelle_KursDatenbank_Testen = Datenbank_Check(LSQLServer, LBoo_Neuanlage)
    End Function


    ''' <summary>
    ''' Returns True only when the drop call returns without throwing. Any exception is shown
    ''' through Fehler.Anzeige and then swallowed, so callers must check the result instead of
    ''' waiting for an exception.
    ''' </summary>
    Public Function AKTIEN_Index_Delete_AKTIEN(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENNAME)
        AKTIEN_Index_Delete_AKTIEN = False
        OKON()
        Try
            Info_Zeile("INFO", "Erweitere Kurs-Datenbank mit der Indizierung", "", False)
            OKON()

            ' The index is always dropped for the global FIMANMandant.GMandant, not for a client
            ' chosen by the caller. Only the server connection comes from the parameter. All index
            ' routines in this module follow this rule.
            FIMANIndex.DeleteAKTIEN(LSQLServer, FIMANMandant.GMandant)

            ' True is assigned only after the drop call, so a throw leaves the False set at the
            ' top as the result.
            AKTIEN_Index_Delete_AKTIEN = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_AKTIEN", ex, ex.Message, True, True, False)
        End Try
        ' OKOFF runs after both the success path and the caught-error path, which balances the
        ' OKON at the start.
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_AKTIEN_KURSE(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENKURSE_NAME, AKTIENKURSE_DATUM, AKTIENKURSE_TIMESTAMP)
        AKTIEN_Index_Delete_AKTIEN_KURSE = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für AKTIENKURSE", "", False)

            FIMANIndex.DeleteAKTIENKURSE(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_AKTIEN_KURSE = True
        Catch ex As Exception
            ' The label shown here is AKTIEN_Index_Delete_AKTIENKURSE, without the underscore in
            ' the function name. Search error output by this text, not by the function name.
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_AKTIENKURSE", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_AKTIEN_INFO(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENINFO_NAME)
        AKTIEN_Index_Delete_AKTIEN_INFO = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für AKTIENINFO", "", False)

            FIMANIndex.DeleteAKTIENINFO(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_AKTIEN_INFO = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_AKTIENINFO", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_AKTIEN_INTRADAY(LSQLServer As SQLDatenbank) As Boolean
        '(INTRADAY_NAME, INTRADAY_DATUM)
        OKON()
        AKTIEN_Index_Delete_AKTIEN_INTRADAY = False
        Try
            Info_Zeile("INFO", "lösche Index für INTRADAY", "", False)

            FIMANIndex.DeleteAKTIENINTRADAY(LSQLServer, FIMANMandant.GMandant)


            AKTIEN_Index_Delete_AKTIEN_INTRADAY = True
        Catch ex As Exception
            ' The error label is AKTIEN_Index_Delete_INTRADAY, which differs from the function
            ' name.
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_INTRADAY", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    Public Function AKTIEN_Index_Delete_AktienKIAktivitaeten(LSQLServer As SQLDatenbank) As Boolean
        AKTIEN_Index_Delete_AktienKIAktivitaeten = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für AktienKIAktivitaeten", "", False)

            FIMANIndex.DeleteAktienKIAktivitaeten(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_AktienKIAktivitaeten = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_AktienKIAktivitaeten", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_AKTIEN_DEPOT(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENDEPOT_NAME)
        AKTIEN_Index_Delete_AKTIEN_DEPOT = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Aktiendepot", "", False)

            FIMANIndex.DeleteAKTIENDEPOT(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_AKTIEN_DEPOT = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_AKTIENDEPOT", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    Public Function AKTIEN_Index_Delete_FiBu_KONTENPLAN(LSQLServer As SQLDatenbank) As Boolean
        '(KONTENPLAN_KONTO)
        AKTIEN_Index_Delete_FiBu_KONTENPLAN = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für FiBuKONTENPLAN", "", False)

            FIMANIndex.DeleteFibuKontenplan(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_FiBu_KONTENPLAN = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_FiBuKONTENPLAN", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    ''' <summary>
    ''' Drops the index of a contract table with the same rule as the share routines: True only if
    ''' the drop completed, otherwise the error is displayed and False is returned.
    ''' </summary>
    Public Function Index_Delete_Bausparen(LSQLServer As SQLDatenbank) As Boolean
        'BAUSPAREN_name, BAUSPAREN_Personalnummer;
        Index_Delete_Bausparen = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Bausparen", "", False)

            FIMANIndex.DeleteBausparen(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Bausparen = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Index_Delete_Bausparen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Einkommensspiegel(LSQLServer As SQLDatenbank) As Boolean
        'EINKPERSON_name
        Index_Delete_Einkommensspiegel = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Einkommensspiegel", "", False)

            FIMANIndex.DeleteEinkommensspiegel(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Einkommensspiegel = True
        Catch ex As Exception
            ' These contract-table routines report errors under an AKTIEN_Index_Delete_ label, for
            ' example AKTIEN_Index_Delete_Einkommensspiegel, even though the function itself
            ' starts with Index_Delete_.
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Einkommensspiegel", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Freistellung(LSQLServer As SQLDatenbank) As Boolean
        '(FREISTELLUNG_name)
        Index_Delete_Freistellung = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Freistellung", "", False)

            FIMANIndex.DeleteFreistellung(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Freistellung = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Freistellung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Gehalt(LSQLServer As SQLDatenbank) As Boolean
        '(GEHALT_NAME)
        Index_Delete_Gehalt = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Gehalt", "", False)

            FIMANIndex.DeleteGehalt(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Gehalt = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Gehalt", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Investitionen(LSQLServer As SQLDatenbank) As Boolean
        '(INVESTITIONEN_name)
        Index_Delete_Investitionen = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Investitionen", "", False)

            FIMANIndex.DeleteInvestitionen(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Investitionen = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Investitionen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Kredit(LSQLServer As SQLDatenbank) As Boolean
        '(KREDIT_name)
        Index_Delete_Kredit = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Kredit", "", False)

            FIMANIndex.DeleteKredit(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Kredit = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Kredit", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Ratenzahlung(LSQLServer As SQLDatenbank) As Boolean
        'RATENZAHLUNG_name, RATENZAHLUNG_Personalnummer
        Index_Delete_Ratenzahlung = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Ratenzahlung", "", False)

            FIMANIndex.DeleteRatenzahlung(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Ratenzahlung = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Ratenzahlung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    Public Function Index_Delete_SonstigeVertraege(LSQLServer As SQLDatenbank) As Boolean
        '(SONSTIGEVERTRAEGE_name, SONSTIGEVERTRAEGE_Personalnummer)
        Index_Delete_SonstigeVertraege = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für SonstigeVertraege", "", False)

            FIMANIndex.DeleteSonstigeVertraege(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_SonstigeVertraege = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_SonstigeVertraege", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    Public Function Index_Delete_Dokumente(LSQLServer As SQLDatenbank) As Boolean
        'DOKUMENTE_name
        Index_Delete_Dokumente = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Dokumente", "", False)

            FIMANIndex.DeleteDokumente(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Dokumente = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Dokumente", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Sparvertrag(LSQLServer As SQLDatenbank) As Boolean
        '(SPARVERTRAG_name)
        Index_Delete_Sparvertrag = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Sparvertrag", "", False)

            FIMANIndex.DeleteSparvertrag(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Sparvertrag = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Sparvertrag", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Delete_Versicherung(LSQLServer As SQLDatenbank) As Boolean
        '(VERSICHERUNG_name)
        Index_Delete_Versicherung = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für Versicherung", "", False)

            FIMANIndex.DeleteVersicherung(LSQLServer, FIMANMandant.GMandant)

            Index_Delete_Versicherung = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_Versicherung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_FiBu_JOURNAL(LSQLServer As SQLDatenbank) As Boolean
        '(JOURNAL_BESTELLNUMMER)
        AKTIEN_Index_Delete_FiBu_JOURNAL = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für FiBuJOURNAL", "", False)

            FIMANIndex.DeleteFibuJournal(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_FiBu_JOURNAL = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_FiBuJOURNAL", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Delete_FiBu_KONTOAUSZUG(LSQLServer As SQLDatenbank) As Boolean
        '(KONTOAUSZUG_TRANSAKTIONSNR)
        AKTIEN_Index_Delete_FiBu_KONTOAUSZUG = False
        OKON()
        Try
            Info_Zeile("INFO", "lösche Index für FiBuKONTOAUSZUG", "", False)

            FIMANIndex.DeleteFibuKONTOAUSZUG(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Delete_FiBu_KONTOAUSZUG = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Delete_FiBuKONTOAUSZUG", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    ''' <summary>
    ''' Creates the index through FIMANIndex.CreateAKTIEN for GMandant. It is the create side of
    ''' AKTIEN_Index_Delete_AKTIEN, and its return rule is the same: True only when the call did not
    ''' throw.
    ''' </summary>
    Public Function AKTIEN_Index_Create_AKTIEN(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENNAME)
        OKON()
        AKTIEN_Index_Create_AKTIEN = False
        Try
            Info_Zeile("INFO", "erweitere Index für AKTIEN", "", False)
            OKON()

            ' Add index
            FIMANIndex.CreateAKTIEN(LSQLServer, FIMANMandant.GMandant)


            ' This line is reached only after CreateAKTIEN has returned, so a failed creation
            ' returns False.
            AKTIEN_Index_Create_AKTIEN = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Create_AKTIEN", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_AKTIEN_KURSE(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENKURSE_NAME, AKTIENKURSE_DATUM, AKTIENKURSE_TIMESTAMP)
        OKON()
        AKTIEN_Index_Create_AKTIEN_KURSE = False
        Try
            Info_Zeile("INFO", "erweitere Index für AKTIENKURSE", "", False)
            OKON()

            ' Add index
            FIMANIndex.CreateAKTIENKURSE(LSQLServer, FIMANMandant.GMandant)

            ' As with the other create routines, a False result means the error has already been
            ' shown to the user.
            AKTIEN_Index_Create_AKTIEN_KURSE = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Create_AKTIENKURSE", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_AKTIEN_INFO(LSQLServer As SQLDatenbank) As Boolean
        '(AKTIENINFO_NAME)
        OKON()
        AKTIEN_Index_Create_AKTIEN_INFO = False
        Try
            Info_Zeile("INFO", "erweitere Index für AKTIENINFO", "", False)
            OKON()

            ' Add index
            FIMANIndex.CreateAKTIENINFO(LSQLServer, FIMANMandant.GMandant)

            AKTIEN_Index_Create_AKTIEN_INFO = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AKTIEN_Index_Create_AKTIENINFO", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

End Module
