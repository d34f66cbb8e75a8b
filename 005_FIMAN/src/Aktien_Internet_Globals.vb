''' <summary>
''' Settings and lists of the price downloads that the Aktien and Internet_Kurs modules share.
''' </summary>
Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Kinds of source of a download list entry (FIMANAktienDownloadliste.QuelleArt), in the numbers
    ''' that the option buttons of Einstellungen_Internet store: 1 direct link, 2 cURL, 3 convert the
    ''' files already in the folder, 4 cURL file.
    ''' </summary>
    Public Const download As Integer = 1
    Public Const Curl As Integer = 2
    Public Const ftpServer As Integer = 3
    Public Const CurlFile As Integer = 4

    ''' <summary>Which providers are switched on for the automatic download (OnlineKurs_AnbieterOptionen_laden).</summary>
    Public GT_GBoo_InternetOnline_OptionDownload_Anbieter(GCInt_Anbieter_Max) As Boolean

    ''' <summary>Recognition entries for price files that no fixed header matches; Nothing until loaded.</summary>
    Public AktienFormatErkennungsListe As List(Of FIMANAktienFormatErkennung)

    ''' <summary>Settings of the Intraday/news window (Parameter_Intraday_laden / _speichern).</summary>
    Public GInt_Internet_Export_Datei_erstellen As Integer
    Public GInt_Internet_empfangen As Integer
    Public GInt_Internet_Kurse_aktualisieren As Integer
    Public GInt_Internet_Provider_Wahl As Integer
    Public GInt_Internet_Lademethode As Integer

    ''' <summary>Currency of one entry of a download config file.</summary>
    Public Structure stru_Kursdownload_Waehrung
        Dim Waehrung As String
    End Structure

End Module

Partial Module Aktien_Modul

    ''' <summary>The quantity (or split factor), position and short-text option (0 or 1) of Mengen_Eingabe_Modul; MENGE is 0 after cancel.</summary>
    Public Structure TYPE_DEF_EINGABE
        Dim MENGE As Double
        Dim POS_NR As String
        Dim KURZTEXT_KENNUNG As Integer
    End Structure

    Public Eingabe As TYPE_DEF_EINGABE

    ''' <summary>
    ''' Sends an empty HTTP POST to LStr_URL and writes the answer into LStr_Filename; False when
    ''' the request or the write fails.
    ''' </summary>
    Public Function Download_HTTP_Post(LStr_URL As String, LStr_Filename As String) As Boolean
        Try
            Using LWeb As New System.Net.WebClient()
                System.IO.File.WriteAllBytes(LStr_Filename, LWeb.UploadData(LStr_URL, "POST", New Byte() {}))
            End Using
            Return True
        Catch ex As Exception
            FIMANLogging.WriteErrorLog("ERROR", "Download_HTTP_Post", ex)
            Return False
        End Try
    End Function

End Module
