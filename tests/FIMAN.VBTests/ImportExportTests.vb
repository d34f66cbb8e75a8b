Imports System.IO
Imports FIMAN

' Import / Export: manual price import (the format is recognised from the first line), new
' securities from an import, and the price export (WKN/ISIN/Ticker list) of the Kursverwaltung.
Public Class ImportExportTests
    Implements IClassFixture(Of TestMandant)

    Private ReadOnly M As TestMandant
    Private Shared Geladen As TestMandant

    Public Sub New(Mandant As TestMandant)
        M = Mandant
        If Geladen IsNot M Then
            ' As the program after the database wizard and on loading a client: settings saved, then loaded.
            FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
            Dim Symbol = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.NotifyIcon1
            FIMANParameter.Parameter_Datenbanken_speichern(M.Server, Symbol)
            FIMANParameter.Parameter_Laden(False, M.Verzeichnis, Symbol)
            Geladen = M
        End If
    End Sub

    Private Function Anzahl(Sql As String) As Integer
        Return FIMANDatenbank.Read(Sql, "N", M.Server, M.Mandant)
    End Function

    ' The import window hands the chosen file to the format recognition.
    Private Sub Importieren(Zeilen As String, Optional Neuanlage As Boolean = False)
        File.WriteAllText(M.Verzeichnis & "import.csv", Zeilen)
        ' The path as the file dialog gives it here.
        Dim Datei = M.Verzeichnis & "import.csv"
        Dim Protokoll As New FIMANProtokoll With {.LvProtokoll = New ListView, .Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport}
        Internet_Kurs_Modul.Automatik_Erkennung("", Datei, False, Protokoll, ImportFenster.Aktienkurse, True, False, New ListView, Neuanlage, M.Server)
    End Sub

    <Fact>
    Public Sub KurseManuellImportieren_StockquoteCsv()
        Importieren("WPK;Datum;Name;Open;High;Low;Last;Volume" & vbCrLf &
                    "DE0007164600;02.01.2024;SAP;140,1;142,5;139,0;141,2;1000" & vbCrLf &
                    "DE0007164600;03.01.2024;SAP;141,2;143,0;140,0;kein Kurs;1200" & vbCrLf &
                    "DE0007164600;04.01.2024;SAP;141,2;143,0;140,0;142,8;1200" & vbCrLf)
        ' The line without a closing price is dropped.
        Assert.Equal(2, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE0007164600'"))
    End Sub

    <Fact>
    Public Sub Neuanlage_aus_Import_und_KursExport()
        Importieren("FIMAN_NEUANLAGE_ISIN_V1" & vbCrLf &
                    "DE0005140008;05.01.2024;Deutsche Bank;DBK;514000;Aktie;Xetra;12,5;EUR" & vbCrLf &
                    "LU0000000001;05.01.2024;Rentenfonds;RF;A0A0A0;Fonds;Fonds;50;EUR" & vbCrLf, True)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE ISIN='DE0005140008'"))
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE0005140008'"))
        ' Kurs-Export: only the checked kind (shares) goes into Export.txt.
        Using Formular As New AktienKurse_Export
            Formular.Show()
            Formular.chkAktienArtAktie.Checked = True
            Formular.chkAktienArtFonds.Checked = False
            Formular.Command1.PerformClick()
        End Using
        Dim Zeilen = File.ReadAllLines(M.Verzeichnis & "Export.txt")
        Assert.Equal("WKN;Datum;Name;Ticker;ISIN;Markt;Kurs;Split;Umsatz;leer", Zeilen(0))
        Assert.Contains(Zeilen, Function(z) z.StartsWith("514000;") AndAlso z.Contains(";DE0005140008;"))
        Assert.DoesNotContain(Zeilen, Function(z) z.Contains("LU0000000001"))
    End Sub

    <Fact>
    Public Sub Neuanlage_aus_Import_zweier_unbekannter_Werte()
        ' "Übernahme in Stammdaten" ticked: both unknown securities are created, their prices stored.
        Importieren("FIMAN_STAMMDATENPFLEGE" & vbCrLf &
                    "A1B2C3;02.01.2024;Erste Test AG;ETA;DE000A1B2C35;Xetra;10,2;1;100" & vbCrLf &
                    "D4E5F6;02.01.2024;Zweite Test AG;ZTA;DE000D4E5F67;Xetra;20,2;1;200" & vbCrLf, True)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE KENNNR='A1B2C3' AND ISIN='DE000A1B2C35'"))
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE KENNNR='D4E5F6' AND ISIN='DE000D4E5F67'"))
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE000D4E5F67' AND KURS=20.2"))
    End Sub

    ' MetaStock CSV with "Übernahme in Stammdaten": the unknown symbol is created as a security.
    <Fact>
    Public Sub Metastock_Csv_legt_unbekanntes_Symbol_an()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("<TICKER>,<DTYYYYMMDD>,<TIME>,<OPEN>,<HIGH>,<LOW>,<CLOSE>" & vbCrLf &
                    "MSTK01,20240102,1,10,11,9,10" & vbCrLf, True)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE KENNNR='MSTK01'"))
    End Sub

    ' Stockquote ';' with "Übernahme in Stammdaten": the unknown security is created, and its quotes
    ' carry its currency, so the Depot's lookup by ISIN and currency finds the last one.
    <Fact>
    Public Sub Stockquote_Csv_legt_Wertpapier_an_und_Kurs_wird_gefunden()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("WPK;Datum;Name;Open;High;Low;Last;Volume" & vbCrLf &
                    "DE000SQCV001;02.01.2024;Semikolon AG;10,0;11,0;9,5;10,5;1000" & vbCrLf &
                    "DE000SQCV001;03.01.2024;Semikolon AG;10,5;11,5;10,0;11,25;1200" & vbCrLf, True)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE ISIN='DE000SQCV001' AND WAEHRUNG='EUR'"))
        Dim Kurs As New FIMANAktienKurs
        Assert.True(Kurs.ReadIsinWknKuerzelDatum("DE000SQCV001", "", "", "EUR", Now, 1, M.Server, 1, 0, M.Mandant))
        Assert.Equal(11.25, Kurs.KursClose)
    End Sub

    ' TAB format for a stored security in USD: its quotes get USD, the security's currency.
    <Fact>
    Public Sub Stockquote_Tab_Kurse_in_der_Waehrung_des_Wertpapiers()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Dollar Inc", .WKN = "USDW01", .ISIN = "US0000USDW01", .WAEHRUNG = "USD", .SPLITTINGFAKTOR = 1}
        Assert.True(Aktie.Add(M.Server, M.Mandant))
        Importieren("WPK" & vbTab & "Datum" & vbTab & "Name" & vbTab & "Open" & vbTab & "High" & vbTab & "Low" & vbTab & "Last" & vbTab & "Volume" & vbCrLf &
                    "USDW01" & vbTab & "02.01.2024" & vbTab & "Dollar Inc" & vbTab & "20,0" & vbTab & "21,0" & vbTab & "19,5" & vbTab & "20,5" & vbTab & "500" & vbCrLf)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE WKN='USDW01' AND WAEHRUNG='USD'"))
    End Sub

    ' Stockquote ';' with a short closing line (a sum): the rows above it are still imported.
    <Fact>
    Public Sub Stockquote_Csv_mit_kurzer_Schlusszeile()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("WPK;Datum;Name;Open;High;Low;Last;Volume" & vbCrLf &
                    "DE000SQKZ001;02.01.2024;Kurzzeile AG;44,1;45,0;43,9;44,5;900" & vbCrLf &
                    "Summe;1" & vbCrLf)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE000SQKZ001'"))
    End Sub

    ' Union: a date line, then the comma header "Fondsname,WKN,Ausgabepreis,...": the fund's price is stored.
    <Fact>
    Public Sub Union_Wkn_mit_Datumszeile()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("15.01.2024" & vbCrLf &
                    "Fondsname,WKN,Ausgabepreis,Rücknahmepreis,Rücknahmepreis Vortag,Zwischengewinn,Ertrag" & vbCrLf &
                    "UniTest,UNIW01,255.10,243.95,243.10,0,0" & vbCrLf)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE WKN='UNIW01'"))
    End Sub

    ' DWS "Fondsname;ISIN;WKN;Preisdatum;Rücknahmepreis in Euro": the fund's price of that date is stored.
    <Fact>
    Public Sub DWS_Preisdatum_und_Ruecknahmepreis()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("""Fondsname"";""ISIN"";""WKN"";""Preisdatum"";""Rücknahmepreis in Euro""" & vbCrLf &
                    """DWS Testfonds"";""DE000DWST001"";""DWST00"";""15.01.2024"";""123,45""" & vbCrLf)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE000DWST001' AND KURS=123.45 AND WAEHRUNG='EUR'"))
    End Sub

    ' Kurs-Download Aktien.Boerse.de: the end-of-day run rebuilds the day file that an intraday run left.
    <Fact>
    Public Sub AktienBoerseDe_Tagesschluss_erneuert_die_Datei_des_Intraday_Laufs()
        File.WriteAllText(M.Verzeichnis & "configAktienBoerseDE.txt", "AKTIEN.BOERSE.DE-1" & vbCrLf)
        Dim Datei = M.Verzeichnis & Format(Now, "yyyyMMdd") & ".txt"
        File.WriteAllText(Datei, "Intraday" & vbCrLf)
        Dim Protokoll As New FIMANProtokoll With {.LvProtokoll = New ListView, .Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport}
        Internet_Kurs_Modul.KursDownload_Aktien_Boerse_de(Protokoll, ImportFenster.Aktienkurse, True, False, New ListView, False, M.Server, M.Verzeichnis, True)
        Assert.StartsWith("Datum;Name;ISIN", File.ReadAllText(Datei))
    End Sub

    ' Kurs-Download Leeway with "Import" ticked and a folder of its own: the day file it writes there is
    ' the one imported. The service is a server on this machine.
    <Fact>
    Public Sub Leeway_importiert_die_Tagesdatei_aus_seinem_Ordner()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Assert.True(New FIMANAktienName With {.AKTIE = "Leeway AG", .WKN = "LEEW01", .ISIN = "DE000LEEW011", .WAEHRUNG = "EUR", .SPLITTINGFAKTOR = 1}.Add(M.Server, M.Mandant))
        Dim Frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Frei.Start() : Dim Port = CType(Frei.LocalEndpoint, Net.IPEndPoint).Port : Frei.Stop()
        Dim Dienst As New Net.HttpListener
        Dienst.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Dienst.Start()
        Dim Faden As New Threading.Thread(Sub()
                                              Try
                                                  Do
                                                      Dim Anfrage = Dienst.GetContext()
                                                      Dim Inhalt = Text.Encoding.UTF8.GetBytes(If(Anfrage.Request.Url.AbsolutePath.EndsWith("DE000LEEW011"), "[{""Code"":""LEW"",""Exchange"":""XETRA"",""Name"":""Leeway AG"",""Type"":""Common Stock"",""ISIN"":""DE000LEEW011"",""previousClose"":12.5,""previousCloseDate"":""2024-01-05"",""countryName"":""Germany"",""currencyCode"":""EUR""}]", "[]"))
                                                      Anfrage.Response.OutputStream.Write(Inhalt, 0, Inhalt.Length)
                                                      Anfrage.Response.Close()
                                                  Loop
                                              Catch
                                              End Try
                                          End Sub) With {.IsBackground = True}
        Faden.Start()
        Dim Ordner = M.Verzeichnis & "Leeway/"
        Directory.CreateDirectory(Ordner)
        INIFile.Schreiben("Intraday", "Leeway_Pfad", Ordner, 1)
        INIFile.Schreiben("Intraday", "Leeway_Segment", FENROLOR.Konstante.Segment_Standard, 1)
        INIFile.Schreiben("Intraday", "Leeway_Land", FENROLOR.Konstante.Segment_Standard, 1)
        INIFile.Schreiben("Intraday", "Leeway_MaximaleAnzahl", "1000", 1)
        INIFile.Schreiben(FENROLOR.INI.INI_Mandanten_Namen & "Intraday", "Leeway_Import", True, 0)
        FIMANMandant.GHomepage.LeewayKursService = "http://127.0.0.1:" & Port & "/isin"
        Try
            FENROLOR.LeewayDownload.DownloadKurse(1, M.Server, New FIMANProtokoll With {.LvProtokoll = New ListView, .Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport}, New ListView, ImportFenster.Aktienkurse, True, False)
        Finally
            Dienst.Stop()
        End Try
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE000LEEW011' AND KURS=12.5"))
    End Sub

    ' FIMAN_NEUANLAGE_WKN_V1 (WKN;Datum;Name;Ticker;ISIN;Art;Segment;Kurs;Split) with "Übernahme in
    ' Stammdaten": the unknown security is created and its quote stored in its currency.
    <Fact>
    Public Sub Neuanlage_WKN_legt_Wertpapier_an_und_speichert_Kurs()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("FIMAN_NEUANLAGE_WKN_V1" & vbCrLf &
                    "WKNV01;02.01.2024;WKN Test AG;WTA;DE000WKNV019;Aktie;Xetra;15,5;1" & vbCrLf, True)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN WHERE KENNNR='WKNV01'"))
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE WKN='WKNV01' AND WAEHRUNG='EUR' AND KURS=15.5"))
    End Sub

    ' Allianz from 20.05.2019 (a date line, then the header starting "5 Jahre p.a."): a short line is
    ' counted as invalid, and the next fund gets its redemption price and "Stand" date.
    <Fact>
    Public Sub Allianz_2019_kurze_Zeile_und_Ruecknahmepreis()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Importieren("02.01.2024" & vbCrLf &
                    "5 Jahre p.a.;Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Stand Ausgabe/Rücknahme;1 Jahr;10 Jahre p.a.;seit Auflegung p.a.;Stand Wertentwicklung" & vbCrLf &
                    "Kurz;DE000ALZK001;EUR;1,00;2,00;3,00" & vbCrLf &
                    "3,2;Allianz Test Fonds;DE000ALZT005;EUR;105,20;100,19;02.01.2024;1,0;4,0;5,0;02.01.2024" & vbCrLf)
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE ISIN='DE000ALZT005' AND KURS=100.19"))
    End Sub

    ' A price of ten days ago that raises the 52-week high of a stored security: the high keeps that
    ' price's date, not the day of the import.
    <Fact>
    Public Sub Neues_52_Wochen_Hoch_mit_dem_Datum_des_Kurses()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Hoch Import AG", .WKN = "HOCHI1", .ISIN = "DE000HOCHI19", .WAEHRUNG = "EUR", .SPLITTINGFAKTOR = 1}
        Assert.True(Aktie.Add(M.Server, M.Mandant))
        Aktie = Aktien_Modul.Aktienname_readSuchtext("HOCHI1", M.Server)
        Dim Datum = Today.AddDays(-10)
        Dim Kurs As New FIMANAktienKurs With {.AKTIENFIRMA = Aktie.AKTIE, .WKN = "HOCHI1", .ISIN = "DE000HOCHI19", .TICKER = "", .Waehrung = "EUR",
            .KursClose = 50, .KursDatum = Datum, .DATUM = Datum.ToOADate(), .SPLITTINGFAKTOR = 1, .NR_Aktien = Aktie.NR, .PROVIDER = "Test", .Info = "", .ERSATZ1 = "", .ERSATZ2 = ""}
        Dim Protokoll As New FIMANProtokoll With {.LvProtokoll = New ListView, .Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport}
        Internet_Kurs_Modul.Import_Kurs(Aktie, Kurs, KURSTYP.Tageskurs, False, Protokoll, New Aktien_Modul.TYPE_AKTIEN_MAXMIN, M.Server)
        Assert.Equal(CInt(Datum.ToOADate()), Anzahl("SELECT CAST(DATUM_MAX AS INT) AS N FROM AKTIEN WHERE KENNNR='HOCHI1'"))
    End Sub

End Class
