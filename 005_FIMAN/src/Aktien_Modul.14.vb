Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Windows.Forms.DataVisualization.Charting
Imports FIMAN.WinSCP_Assembly
Imports FIMANFassade
Imports FIMANHelper
Imports FIMANKonstante

Module Aktien_Modul

    ''' <summary>
    ''' Both fields are public and start as Nothing until set.
    ''' </summary>
    Public Structure TYPE_DEF_NEWS_ANBIETER
        Dim NAME As String
        Dim DATEINAME As String
    End Structure

    ''' <summary>
    ''' Every member has an explicit value, so codes stay fixed when members are added or reordered.
    ''' The numbers are not contiguous.
    ''' </summary>
    Public Enum TextAnbieter
        A00_Systemdateien_aktualisieren = 0
        A01_Tipps_und_Tricks_aktualisieren = 1
        A02_Dummy = 2
        A03_Dummy = 3
        A11_FIMAN_Kurse_importieren = 11
        A12_FIMAN_Nachrichten_importieren = 12
        A13_FIMAN_Termine_importieren = 13
        A14_VWD_Nachrichten_importieren = 14
        A15_aus_alternativer_Kursquelle_importieren_nicht_mehr_vorhanden = 15
        A16_Internet_Direkt_Update_Nachrichten_durchführen = 16
        A18_Kurslisten_Download = 18
        A19_Kurslisten_Download_von_Aktien_Boerse_de = 19
        A22_FIMAN_Nachrichten_importieren_V2 = 22
        A23_FIMAN_AktienStammdaten_anlegen_V1 = 23
        A24_FIMAN_AktienVotum_importieren_V1 = 24
        A25_FIMAN_AktienKurs_importieren_V1 = 25
        A26_FIMAN_Settings_importieren_V1 = 26
        A27_Bankleitzahlen_Download = 27
        A28_Datenbank_indizieren = 28
        A30_Adhoc_Download = 30
        A32_Kurslisten_Download_von_Finanzpartner_de = 32
        A33_Kurslisten_Download_von_Finanznachrichten_de = 33
        A34_Kurslisten_Download_von_Boerse_Frankfurt_de = 34
        A35_Kurslisten_Download_von_Msci_com = 35
        A36_Ariva_de_Indexe = 36
        A37_Onvista_de = 37
        A38_FIMAN_AktienMaerkte_V1 = 38
        A39_Finanzen_net = 39
        A40_Dividende = 40
        A41_Wiki = 41
        A42_RSS = 42
        A43_Marketstack = 43
        A44_Leeway = 44
        ''' <summary>
        ''' The code is 45, not the number in the name; rely on the assigned value.
        ''' </summary>
        A46_WaehrungsanbieterECB = 45
    End Enum

    ''' <summary>
    ''' Tag is 0, the enum default, so an unset value means day display.
    ''' </summary>
    Public Enum ZeitAnzeige
        Tag = 0
        Uhrzeit = 1
    End Enum

End Module
