Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO


Partial Module Internet_Kurs_Modul


#Region "Global Konstanten/Variablen/Strukturen"

#End Region ' Public Declarations


#Region "Importe"

#Region "Import_MsciCom"


    ''' <summary>
    '''   CSV-Datei Import MsciCom: Kurse aus einer CSV-Datei
    ''' in die SQL-Server Datenbank übernehmen
    ''' </summary>
    ''' <param name="LStr_File_Name">
    ''' Enthält den Pfad zur CSV-Datei
    ''' </param>
    ''' <param name="LDat_letztes_ImportDatum"></param>
    ''' <param name="Protokoll"></param>
    ''' <param name="LInt_ImportFenster">
    '''  
    ''' </param>
    ''' <param name="LBoo_Kurse_ueberschreiben"></param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <param name="LBoo_UebernahmeInStammdaten"></param>
    ''' <param name="LSQLServer"></param>
    ''' <returns></returns>
    Public Function Import_MsciCom(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date,
                                   ByVal Protokoll As FIMANProtokoll,
                                   ByVal LInt_ImportFenster As ImportFenster,
                                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                   ByVal LvGitter_ImportListe As ListView,
                                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                   LSQLServer As SQLDatenbank) As Boolean
        Dim IsOK As Boolean = False ' Es wurde etwas aktualisiert

#Region "Deklarationen"
        Dim LStr_sql_text As String                   ' Sql-Befehlstext

        Dim LInt_Anz_Zeilen As Integer                ' Anzahl der eingelesenen Zeilen
        Dim LStr_trenner As String                    ' Trennzeichen
        Dim KursDaten As FIMANAktienKurs              ' enthält einen Eintrag je Wert/Aktie

        Dim LStr_WKN As String = ""                   ' Wertpapierkennnummer aus der Importdatei
        Dim LInt_AZ_Spalten As Integer = 0            ' Anzahl Spalten in csv-Datei.
        Dim LInt_Summe_Spalten As Integer = 0         ' In Summe vorhandene Spalten in Datei. Für Debugging-Ausgabe.

        Dim LDat_Stand As Date                        ' Tagesdatum für das der Kurs gilt.

        GBoo_Berechnung_läuft = True
        ' New master-data entries are allowed only when the log is of type Stammdaten_Bearbeitung
        ' and the caller asked for them. Every other log type forces False.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Stammdaten_Bearbeitung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        ' Alle evtl. offenen Instanzen müssen nun geschlossen sein, weil es sonst zu Inkonsistenzen kommt.
        ' Zudem kann es zum Datenbank-Lock bei weiterem Zugriff durch eine 2. Instanz kommen.
        OKON()                                        ' Alle Datentabellen vorher schließen
        Dim Provider As String = "Msci.com"           ' Provider-Kennung Msci.com

        ' ====
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        ' ====


        ' Die Importlogik ist nachfolgend.

#End Region ' "Deklarationen"


        ' Die Zeilen der Textdatei werden in Kursdaten eingetragen. Anschließend werden die Kursdaten in die Datenbank übertragen.

#Region "Einlesen"

        Dim LDta_Kursdaten As DataTable                     ' nimmt die Daten zum Einlesen auf
        Dim LStr_Adress_Reader As String                    ' Formuliert die Abfrage des Datenadressreadertextes

        Dim Importstart = Now
        MDou_Beginn_Zeit = Importstart.ToOADate


#Region "Textdatei einlesen"

        ' Das Einlesen aus der CSV-Datei soll nicht mehr geändert werden. 
        ' Die 'Import -Logik' bezieht sich auf das Einlesen durch den Kurstabellenimport.
        ' Einlesevorlauf zum Anlegen in die SQL-DB

        LStr_trenner = ";"

        Dim KurseAnzahl As Integer = 0                            ' Laufende , im Import bearbeitete Aktienkurse.
        Dim ImportOK As Boolean = False
        Try

            ' ====
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            ' ====

            Dim LStr_Zeile As String                          ' eingelesener Satz als Zeichenkette

            ' --- Qelldatenleser anlegen und öffnen
            LDta_Kursdaten = FIMANAktienKurs.CreateImportTable(Provider) ' Datatable zum Einlesen der Werte aus der Textdatei wird erzeugt.

            Dim reader As StreamReader = Nothing

            Try

                ' Einlesen zum Anlegen in die Datenbank
                reader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty

                ' nimmt das kommaseparierte Datum auf
                Dim LDat_Datum_Kommasep As String
                Dim LBoo_kein_Fehler_aufgetreten As Boolean    ' zeigt an, dass ein Fehler aufgetreten ist

                While Not reader.EndOfStream

                    LBoo_kein_Fehler_aufgetreten = True

                    LStr_Zeile = reader.ReadLine()

                    ' Lines without any semicolon, empty lines included, are skipped and are not
                    ' counted as deviating.
                    If LStr_Zeile.IndexOf(";") >= 0 Then

                        ' --- Zeile in ihre Spalten zerlegen
                        Dim LAry_Feldinhalt() As String = LStr_Zeile.Split(";"c)

                        ' A trailing semicolon adds an empty last field. A row ending in ";"
                        ' therefore has 14 fields and is counted as deviating instead of imported.
                        If LAry_Feldinhalt.Length = 13 Then

                            ' --- Kopfdaten der MsciCom-Importdatei
                            '       0	RIC,
                            '       1   Security Name,
                            '       2	close,
                            '       3   change (absolut),
                            '       4   change (relativ),
                            '       5   52-week high date,
                            '       6   52-week high price,
                            '       7   52-week low date,
                            '       8   52-week low price,
                            '       9   52-week high-low percentage,
                            '       10  Universe,
                            '       11	currency,
                            '       12	date


                            ' --- Wir haben eine verwertbare Zeile erkannt
                            KurseAnzahl += 1

                            ' --- Kursdaten erzeugen und füllen
                            KursDaten = New FIMANAktienKurs With {
                                .NR = KurseAnzahl,
                                .AKTIENFIRMA = LAry_Feldinhalt(0),
                                .WKN = LAry_Feldinhalt(1),
                                .ISIN = ""}

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs As String = PunktUmwandlung(LAry_Feldinhalt(2))
                            ' Double.TryParse uses the current culture after PunktUmwandlung. A
                            ' failed parse leaves KursClose at 0 and only marks the row as
                            ' rejected; the loop carries on with the next line.
                            If Double.TryParse(lstr_kurs, KursDaten.KursClose) = False Then LBoo_kein_Fehler_aufgetreten = False

                            KursDaten.Waehrung = LAry_Feldinhalt(11)

                            ' --- Datum geprüft einlesen
                            LDat_Datum_Kommasep = LAry_Feldinhalt(12)
                            ' Date.TryParse follows the current culture, so the file's date text
                            ' must be readable in it. A failure rejects the row but does not stop
                            ' the import.
                            If Date.TryParse(LDat_Datum_Kommasep, KursDaten.KursDatum) = False Then LBoo_kein_Fehler_aufgetreten = False

                            ' - Rest DATA-Felder
                            KursDaten.SPLITTINGFAKTOR = 1

                            ' === Kurs-Datenprüfung
                            ' --- Eurokurs zum Kurs und Datum merken
                            If KursDaten.Waehrung = "EUR" Then
                                KursDaten.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(KursDaten.Waehrung, Help.Waehrung_Nr, WaehrungDB.SQLServer)
                            Else
                                KursDaten.Eurofaktor = 1.0
                            End If

                            ' --- Lfd. Kursdaten eintragen
                            KursDaten.PROVIDER = Provider
                            KursDaten.Info = Provider
                            ' --- Ticker gibt es nicht
                            KursDaten.TICKER = ""
                            KursDaten.ERSATZ1 = ""
                            KursDaten.ERSATZ2 = ""


                            ' ===> Ab hier Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                            If LBoo_kein_Fehler_aufgetreten Then

                                ' DATUM holds the date as an OLE Automation number, counted in
                                ' days from the OLE base date. Midnight gives a whole number and
                                ' noon adds 0.5.
                                KursDaten.DATUM = KursDaten.KursDatum.ToOADate
                                ' This runs only for accepted rows, so a rejected row never moves
                                ' the latest date. LDat_letztes_ImportDatum is passed ByVal, so
                                ' the running maximum stays in this call and reaches the database
                                ' step only through the argument at the call below.
                                LDat_letztes_ImportDatum = ImportDatum_checken(KursDaten.KursDatum, LDat_letztes_ImportDatum)

                                ' --- Zeile fürs Einlesen vormerken
                                LDta_Kursdaten = KursDaten.UebernahmeKurs(LDta_Kursdaten)
                                ' IsOK turns True with the first accepted row. No later exception
                                ' resets it, including one raised in the database step.
                                IsOK = True
                            End If
                            ' <=== ENDE des Einlesevorbereitung zum Anlegen Eintrag Kurstabelle

                        Else
                            LInt_AZ_Spalten += 1
                            ' This is overwritten on every deviating row, so it holds the field
                            ' count of the last such row, not a sum.
                            LInt_Summe_Spalten = LAry_Feldinhalt.Length
                        End If
                    End If
                End While

                ' --- ggf. Ausgabe, dass Textdatei fehlerhaft ist
                ' --- Auslösen einer Protokollnachricht über fehlerhafte CSV-Felder.
                Spaltenzahl_stimmt_nicht_mehr(LInt_AZ_Spalten,
                                                          10,
                                                          LInt_Summe_Spalten,
                                                          "MsciCom",
                                                          LStr_File_Name, Protokoll)

                ' --- abschließend
                ImportOK = True
                LInt_Anz_Zeilen = KurseAnzahl             ' für Ausgabe

                ' ===
                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                ' ===

#End Region 'Textdatei einlesen

#Region "Eintrag Kurstabelle"
                ' Die eingelesenen Kurse in die Zieldaten (Kurstabelle) übernehmen.
                ' --- Ab hier Zieltabelle mit eingelesenen Daten anlegen.
                Dim LStr_sql_commandText As String = FIMANAktienKurs.SQLCommandWKN

                ' This receives the latest accepted date after DatumsPruefung, plus a row count
                ' that includes rejected rows.
                Import_KurseDataTable(LStr_sql_commandText, ImportOK, LInt_ImportFenster, Protokoll, LDta_Kursdaten, LvGitter_ImportListe,
                                      LInt_Anz_Zeilen, LStr_File_Name,
                                      Provider,
                                      LDat_letztes_ImportDatum,
                                      LSQLServer)

#End Region 'Eintrag Kurstabelle


            Catch ex As Exception
                ' Read errors and database errors end up here. The reader is still closed in
                ' Finally, and the function returns IsOK as it stood at that point.
                Anzeige("ERROR", "Import_MsciCom_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try
        Catch ex As Exception
            ' The outer handler covers failures before the reader exists, such as in
            ' CreateImportTable or the progress display.
            ImportOK = False
            Anzeige("ERROR", "Import_MsciCom_Einlesen3", ex, ex.Message, True, True, False)
        End Try

#End Region ' Einlesen

        Return IsOK
    End Function


#End Region ' Import_MsciCom


#Region "Import_FinanzpartnerDe"

    ''' <summary>
    ''' CSV-Datei Import FinanzpartnerDe: Kurse aus einer CSV-Datei
    ''' in die SQL-Server Datenbank übernehmen
    ''' </summary>
    ''' <param name="LStr_File_Name">
    ''' Enthält den Pfad zur CSV-Datei
    ''' </param>
    ''' <param name="LDat_letztes_ImportDatum"></param>
    ''' <param name="LInt_ImportFenster">
    '''  
    ''' </param>
    ''' <param name="LBoo_Kurse_ueberschreiben"></param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <param name="LBoo_UebernahmeInStammdaten"></param>
    ''' <param name="LSQLServer"></param>
    ''' <returns></returns>
    Public Function Import_FinanzpartnerDe(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date,
                                           ByVal Protokoll As FIMANProtokoll,
                                           ByVal LInt_ImportFenster As ImportFenster,
                                           ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                           ByVal LvGitter_ImportListe As ListView,
                                           ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                           LSQLServer As SQLDatenbank) As Boolean
        Dim IsOK As Boolean = False ' Es wurde etwas aktualisiert

#Region "Deklarationen"
        Dim LStr_sql_text As String                   ' Sql-Befehlstext

        Dim LInt_Anz_Zeilen As Integer                ' Anzahl der eingelesenen Zeilen
        Dim LStr_trenner As String                    ' Trennzeichen
        Dim KursDaten As FIMANAktienKurs              ' enthält einen Eintrag je Wert/Aktie

        Dim LStr_WKN As String = ""                   ' Wertpapierkennnummer aus der Importdatei
        Dim LInt_AZ_Spalten As Integer = 0            ' Anzahl Spalten in csv-Datei.
        Dim LInt_Summe_Spalten As Integer = 0         ' In Summe vorhandene Spalten in Datei. Für Debugging-Ausgabe.

        Dim LDat_Stand As Date                        ' Tagesdatum für das der Kurs gilt.

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Stammdaten_Bearbeitung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        ' Alle evtl . offenen Instanzen müssen nun geschlossen sein, weil es sonst zu Inkonsistenzen kommt.
        ' Zudem kann es zum Datenbank -Lock bei weiterem Zugriff durch eine 2. Instanz kommen.
        OKON()                                        ' Alle Datentabellen vorher schließen
        Dim Provider As String = "FinanzpartnerDE"    ' Provider-Kennung FinanzpartnerDE

        ' ====
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        ' ====


        ' Die Importlogik ist nachfolgend. 
#End Region ' "Deklarationen"


        ' Die Zeilen der Textdatei werden in Kursdaten eingetragen. Anschließend werden die Kursdaten in die Datenbank übertragen.

#Region "Einlesen"

        Dim LDta_Kursdaten As DataTable                     ' nimmt die Daten zum Einlesen auf
        Dim LStr_Adress_Reader As String                    ' Formuliert die Abfrage des Datenadressreadertextes

        Dim Importstart = Now
        MDou_Beginn_Zeit = Importstart.ToOADate


#Region "Textdatei einlesen"

        ' Das Einlesen aus der CSV-Datei soll nicht mehr geändert werden. 
        ' Die 'Import -Logik' bezieht sich auf das Einlesen durch den Kurstabellenimport.
        ' Einlesevorlauf zum Anlegen in die SQL-DB

        LStr_trenner = ";"

        Dim KurseAnzahl As Integer = 0                  ' Laufende , im Import bearbeitete Aktienkurse.
        Dim ImportOK As Boolean = False
        Try

            ' ====
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            ' ====

            Dim LStr_Zeile As String                    ' eingelesener Satz als Zeichenkette

            ' --- Qelldatenleser anlegen und öffnen
            LDta_Kursdaten = FIMANAktienKurs.CreateImportTable(Provider) ' Datatable zum Einlesen der Werte aus der Textdatei wird erzeugt.

            Dim reader As StreamReader = Nothing

            Try

                ' Einlesen zum Anlegen in die Datenbank
                reader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty

                ' nimmt das kommaseparierte Datum auf
                Dim LDat_Datum_Kommasep As String
                Dim LBoo_kein_Fehler_aufgetreten As Boolean    ' zeigt an, dass ein Fehler aufgetreten ist

                While Not reader.EndOfStream

                    LBoo_kein_Fehler_aufgetreten = True

                    LStr_Zeile = reader.ReadLine()

                    If LStr_Zeile.IndexOf(";") >= 0 Then

                        ' --- Zeile in ihre Spalten zerlegen
                        Dim LAry_Feldinhalt() As String = LStr_Zeile.Split(";"c)

                        ' Two layouts are accepted. With 8 fields, price is at 4, currency at 5
                        ' and date at 7. With 9 fields, each of these sits one position later.
                        If LAry_Feldinhalt.Length = 8 Then

                            ' --- Kopfdaten der FinanzpartnerImportdatei
                            '       Aktienname,
                            '       WKN,
                            '       ISIN,
                            '       Date_of_price,
                            '       Price,
                            '       Currency,
                            '       Yield,
                            '       Yield_unit
                            '

                            ' --- Wir haben eine verwertbare Zeile erkannt
                            KurseAnzahl += 1

                            ' --- Kursdaten erzeugen und füllen
                            KursDaten = New FIMANAktienKurs With {
                                .NR = KurseAnzahl,
                                .WKN = LAry_Feldinhalt(1),
                                .AKTIENFIRMA = LAry_Feldinhalt(0),
                                .ISIN = LAry_Feldinhalt(2)}

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs As String = PunktUmwandlung(LAry_Feldinhalt(4))
                            If Double.TryParse(lstr_kurs, KursDaten.KursClose) = False Then LBoo_kein_Fehler_aufgetreten = False

                            KursDaten.Waehrung = LAry_Feldinhalt(5)

                            ' --- Datum geprüft einlesen
                            LDat_Datum_Kommasep = LAry_Feldinhalt(7)
                            ' A failed date parse rejects the row, but the row has already been
                            ' counted in KurseAnzahl.
                            If Date.TryParse(LDat_Datum_Kommasep, KursDaten.KursDatum) = False Then LBoo_kein_Fehler_aufgetreten = False

                            ' - Rest DATA-Felder
                            KursDaten.SPLITTINGFAKTOR = 1

                            ' === Kurs-Datenprüfung
                            ' --- Eurokurs zum Kurs und Datum merken
                            If KursDaten.Waehrung = "EUR" Then
                                KursDaten.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(KursDaten.Waehrung, Help.Waehrung_Nr, WaehrungDB.SQLServer)
                            Else
                                KursDaten.Eurofaktor = 1.0
                            End If

                            ' --- Lfd. Kursdaten eintragen
                            KursDaten.PROVIDER = Provider
                            KursDaten.Info = Provider
                            ' --- Ticker gibt es nicht
                            KursDaten.TICKER = ""
                            KursDaten.ERSATZ1 = ""
                            KursDaten.ERSATZ2 = ""


                            ' ===> Ab hier Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                            If LBoo_kein_Fehler_aufgetreten Then

                                KursDaten.DATUM = KursDaten.KursDatum.ToOADate
                                ' Only accepted rows move the latest date. The maximum stays local
                                ' because the parameter is passed ByVal.
                                LDat_letztes_ImportDatum = ImportDatum_checken(KursDaten.KursDatum, LDat_letztes_ImportDatum)

                                ' --- Zeile fürs Einlesen vormerken
                                LDta_Kursdaten = KursDaten.UebernahmeKurs(LDta_Kursdaten)
                                IsOK = True

                            End If
                            ' <=== ENDE des Einlesevorbereitung zum Anlegen Eintrag Kurstabelle

                        ElseIf LAry_Feldinhalt.Length = 9 Then

                            ' --- Kopfdaten der FinanzpartnerDE-Importdatei
                            '       Aktienname,
                            '       WKN,
                            '       ISIN,
                            '       Conditions,
                            '       Price,
                            '       Currency,
                            '       Yield,
                            '       Yield_unit
                            '

                            ' --- Wir haben eine verwertbare Zeile erkannt
                            KurseAnzahl += 1

                            ' --- Kursdaten erzeugen und füllen
                            KursDaten = New FIMANAktienKurs With {
                                .NR = KurseAnzahl,
                                .WKN = LAry_Feldinhalt(1),
                                .AKTIENFIRMA = LAry_Feldinhalt(0),
                                .ISIN = LAry_Feldinhalt(2)}

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs As String = PunktUmwandlung(LAry_Feldinhalt(5))
                            If Double.TryParse(lstr_kurs, KursDaten.KursClose) = False Then LBoo_kein_Fehler_aufgetreten = False

                            KursDaten.Waehrung = LAry_Feldinhalt(6)

                            ' --- Datum geprüft einlesen
                            Dim LDat_Datum As String = LAry_Feldinhalt(8)
                            ' Date for the 9-field layout comes from the last field, index 8.
                            If Date.TryParse(LDat_Datum, KursDaten.KursDatum) = False Then LBoo_kein_Fehler_aufgetreten = False

                            ' - Rest DATA-Felder
                            KursDaten.SPLITTINGFAKTOR = 1

                            ' === Kurs-Datenprüfung
                            ' --- Eurokurs zum Kurs und Datum merken
                            If KursDaten.Waehrung = "EUR" Then
                                KursDaten.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(KursDaten.Waehrung, Help.Waehrung_Nr, WaehrungDB.SQLServer)
                            Else
                                KursDaten.Eurofaktor = 1.0
                            End If

                            ' --- Lfd. Kursdaten eintragen
                            KursDaten.PROVIDER = Provider
                            KursDaten.Info = Provider
                            ' --- Ticker gibt es nicht
                            KursDaten.TICKER = ""
                            KursDaten.ERSATZ1 = ""
                            KursDaten.ERSATZ2 = ""


                            ' ===> Ab hier Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                            If LBoo_kein_Fehler_aufgetreten Then

                                KursDaten.DATUM = KursDaten.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(KursDaten.KursDatum, LDat_letztes_ImportDatum)

                                ' --- Zeile fürs Einlesen vormerken
                                LDta_Kursdaten = KursDaten.UebernahmeKurs(LDta_Kursdaten)

                                IsOK = True
                            End If
                            ' <=== ENDE des Einlesevorbereitung zum Anlegen Eintrag Kurstabelle

                        ElseIf LAry_Feldinhalt.Length = 1 Then

                            ' --- Kopfdaten der FinanzpartnerImportdatei

                        Else

                            ' --- Zeile mit abweichender Spaltenzahl
                            LInt_AZ_Spalten += 1                                ' für den debug.
                            ' Holds only the field count of the last deviating row.
                            LInt_Summe_Spalten = LAry_Feldinhalt.Length         ' in Summe enthaltene csv-Spalten


                        End If
                    End If
                End While

                ' --- ggf. Ausgabe, dass Textdatei fehlerhaft ist
                ' --- Auslösen einer Protokollnachricht über fehlerhafte CSV-Felder.
                Spaltenzahl_stimmt_nicht_mehr(LInt_AZ_Spalten,
                                                          10,
                                                          LInt_Summe_Spalten,
                                                          "FinanzpartnerDe",
                                                          LStr_File_Name, Protokoll)

                ' --- abschließend
                ImportOK = True
                LInt_Anz_Zeilen = KurseAnzahl             ' für AusgabeImport

                ' ===
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                ' ===

#End Region 'Textdatei einlesen

#Region "Eintrag Kurstabelle"
                ' Die eingelesenen Kurse in die Zieldaten (Kurstabelle) übernehmen.
                ' --- Ab hier Zieltabelle mit eingelesenen Daten anlegen.
                Dim LStr_sql_commandText As String = FIMANAktienKurs.SQLCommandISIN

                Import_KurseDataTable(LStr_sql_commandText, ImportOK, LInt_ImportFenster, Protokoll, LDta_Kursdaten, LvGitter_ImportListe,
                                      LInt_Anz_Zeilen, LStr_File_Name,
                                      Provider,
                                      LDat_letztes_ImportDatum,
                                      LSQLServer)

#End Region 'Eintrag Kurstabelle


            Catch ex As Exception
                Anzeige("ERROR", "Import_FinanzpartnerDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try
        Catch ex As Exception
            ImportOK = False
            Anzeige("ERROR", "Import_FinanzpartnerDE_Einlesen3", ex, ex.Message, True, True, False)
        End Try

#End Region ' Einlesen

        Return IsOK
    End Function

    ''' <summary>
    ''' Returns the later of the two dates. An unset existing date (Nothing, which is Date.MinValue)
    ''' is replaced by the checked date. For example, if the existing date is three days before the
    ''' checked date, the checked date is returned; if the checked date is earlier, the existing
    ''' date is kept.
    ''' </summary>
    Function ImportDatum_checken(ByVal pruefendesDatum As Date, ByVal bestehendesDatum As Date) As Date
        If bestehendesDatum = Nothing Then
            bestehendesDatum = pruefendesDatum
        End If
        If pruefendesDatum > bestehendesDatum Then
            bestehendesDatum = pruefendesDatum
        End If
        Return bestehendesDatum
    End Function

    ''' <summary>
    ''' Same rule for a date given as text. The text goes through ConvertToDate separately for each
    ''' use.
    ''' </summary>
    Function ImportDatum_checken(ByVal pruefendesDatum As String, ByVal bestehendesDatum As Date) As Date
        If bestehendesDatum = Nothing Then
            bestehendesDatum = ConvertToDate(pruefendesDatum)
        End If

        If ConvertToDate(pruefendesDatum) > bestehendesDatum Then
            bestehendesDatum = ConvertToDate(pruefendesDatum)
        End If
        Return bestehendesDatum
    End Function

#End Region ' Import_FinanzpartnerDE


#Region "Import_Yahoo"

    ''' <summary>
    ''' Yahoo  Kursimport
    ''' CSV-Datei Import Yahoo: Kurse aus einer CSV-Datei
    ''' in die SQL-Server Datenbank übernehmen
    ''' </summary>
    ''' <param name="LStr_File_Name">
    ''' Enthält den Pfad zur CSV-Datei
    ''' </param>
    ''' <param name="LDat_letztes_ImportDatum"></param>
    ''' <param name="Protokoll"></param>
    ''' <param name="LInt_ImportFenster">
    '''  
    ''' </param>
    ''' <param name="LBoo_Kurse_ueberschreiben"></param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <param name="LBoo_UebernahmeInStammdaten"></param>
    ''' <param name="LSQLServer"></param>
    Public Sub Import_Yahoo(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date,
                            ByVal Protokoll As FIMANProtokoll,
                            ByVal LInt_ImportFenster As ImportFenster,
                            ByVal LBoo_Kurse_ueberschreiben As Boolean,
                            ByVal LvGitter_ImportListe As ListView,
                            ByVal LBoo_UebernahmeInStammdaten As Boolean,
                            ByVal LSQLServer As SQLDatenbank)


#Region "Deklarationen"
        Dim LStr_sql_text As String                   ' Sql-Befehlstext

        Dim LInt_Anz_Zeilen As Integer                ' Anzahl der eingelesenen Zeilen
        Dim LStr_trenner As String                    ' Trennzeichen
        Dim KursDaten As FIMANAktienKurs              ' enthält einen Eintrag je Wert/Aktie

        Dim LStr_WKN As String = ""                   ' Wertpapierkennnummer aus der Importdatei
        Dim LInt_AZ_Spalten As Integer = 0            ' Anzahl Spalten in csv-Datei.
        Dim LInt_Summe_Spalten As Integer = 0         ' In Summe vorhandene Spalten in Datei. Für Debugging-Ausgabe.

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Stammdaten_Bearbeitung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        ' Alle evtl . offenen Instanzen müssen nun geschlossen sein, weil es sonst zu Inkonsistenzen kommt.
        ' Zudem kann es zum Datenbank -Lock bei weiterem Zugriff durch eine 2. Instanz kommen.
        OKON()                                        ' Alle Datentabellen vorher schließen
        Dim Provider As String = "Download.Yahoo"     ' Provider-Kennung Yahoo

        ' ====
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        ' ====


        ' Die Importlogik ist nachfolgend. 
#End Region ' "Deklarationen"


        ' Die Zeilen der Textdatei werden in Kursdaten eingetragen. Anschließend werden die Kursdaten in die Datenbank übertragen.

#Region "Einlesen"

        Dim LDta_Kursdaten As DataTable                     ' nimmt die Daten zum Einlesen auf
        Dim LStr_Adress_Reader As String                    ' Formuliert die Abfrage des Datenadressreadertextes

        Dim Importstart = Now
        MDou_Beginn_Zeit = Importstart.ToOADate


#Region "Textdatei einlesen"

        ' Das Einlesen aus der CSV-Datei soll nicht mehr geändert werden. 
        ' Die 'Import -Logik' bezieht sich auf das Einlesen durch den Kurstabellenimport.
        ' Einlesevorlauf zum Anlegen in die SQL-DB

        LStr_trenner = ";"

        Dim KurseAnzahl As Integer = 0                  ' Laufende , im Import bearbeitete Aktienkurse.
        Dim ImportOK As Boolean = False
        Try

            ' ====
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            ' ====

            Dim LStr_Zeile As String                    ' eingelesener Satz als Zeichenkette

            ' --- Qelldatenleser anlegen und öffnen
            LDta_Kursdaten = FIMANAktienKurs.CreateImportTable(Provider) ' Datatable zum Einlesen der Werte aus der Textdatei wird erzeugt.

            Dim reader As StreamReader = Nothing

            Try

                ' Einlesen zum Anlegen in die Datenbank
                reader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty

                ' nimmt das kommaseparierte Datum auf
                Dim LDat_Datum_Kommasep As String
                Dim LBoo_kein_Fehler_aufgetreten As Boolean    ' zeigt an, dass ein Fehler aufgetreten ist

                While Not reader.EndOfStream

                    LBoo_kein_Fehler_aufgetreten = True

                    LStr_Zeile = reader.ReadLine()

                    If LStr_Zeile.IndexOf(";") >= 0 Then

                        ' --- Zeile in ihre Spalten zerlegen
                        Dim LAry_Feldinhalt() As String = LStr_Zeile.Split(";"c)

                        If LAry_Feldinhalt.Length = 13 Then

                            ' --- Kopfdaten der Yahooimportdatei

                            ' --- Wir haben eine verwertbare Zeile erkannt
                            KurseAnzahl += 1

                            ' --- Kursdaten erzeugen und füllen
                            KursDaten = New FIMANAktienKurs With {
                                .NR = KurseAnzahl,
                                .WKN = LAry_Feldinhalt(0),
                                .AKTIENFIRMA = LAry_Feldinhalt(1),
                                .ISIN = LAry_Feldinhalt(2)}

                            Dim LStr_Info As String = LAry_Feldinhalt(3)

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs_open As String = PunktUmwandlung(LAry_Feldinhalt(4))
                            ' Open, high, low and volume are optional. A failed parse leaves the
                            ' value at 0 and the row is still accepted; only close and date can
                            ' reject a row.
                            If Double.TryParse(lstr_kurs_open, KursDaten.KursOpen) = False Then
                            End If

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs_high As String = PunktUmwandlung(LAry_Feldinhalt(5))
                            If Double.TryParse(lstr_kurs_high, KursDaten.KursHigh) = False Then
                            End If

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs_low As String = PunktUmwandlung(LAry_Feldinhalt(6))
                            If Double.TryParse(lstr_kurs_low, KursDaten.KursLow) = False Then
                            End If

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs_close As String = PunktUmwandlung(LAry_Feldinhalt(7))
                            If Double.TryParse(lstr_kurs_close, KursDaten.KursClose) = False Then LBoo_kein_Fehler_aufgetreten = False

                            ' --- Kurs geprüft einlesen
                            Dim lstr_Umsatz As String = PunktUmwandlung(LAry_Feldinhalt(8))
                            If Double.TryParse(lstr_Umsatz, KursDaten.Umsatz) = False Then
                            End If

                            Dim LStr_Ticker As String = LAry_Feldinhalt(9)

                            ' Currency comes from field 11 and the date from field 10. Field 12 is
                            ' not read, but it must exist for the 13-field check.
                            KursDaten.Waehrung = LAry_Feldinhalt(11)

                            ' --- Datum geprüft einlesen
                            LDat_Datum_Kommasep = LAry_Feldinhalt(10)
                            If Date.TryParse(LDat_Datum_Kommasep, KursDaten.KursDatum) = False Then LBoo_kein_Fehler_aufgetreten = False

                            ' - Rest DATA-Felder
                            KursDaten.SPLITTINGFAKTOR = 1

                            ' === Kurs-Datenprüfung
                            ' --- Eurokurs zum Kurs und Datum merken
                            If KursDaten.Waehrung = "EUR" Then
                                KursDaten.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(KursDaten.Waehrung, Help.Waehrung_Nr, WaehrungDB.SQLServer)
                            Else
                                KursDaten.Eurofaktor = 1.0
                            End If

                            ' --- Lfd. Kursdaten eintragen
                            KursDaten.PROVIDER = Provider
                            ' Info carries field 3 of the row, not the provider name as in the
                            ' other imports.
                            KursDaten.Info = LStr_Info
                            ' --- Ticker gibt es nicht
                            KursDaten.TICKER = ""
                            KursDaten.ERSATZ1 = ""
                            KursDaten.ERSATZ2 = ""


                            ' ===> Ab hier Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                            If LBoo_kein_Fehler_aufgetreten Then

                                KursDaten.DATUM = KursDaten.KursDatum.ToOADate
                                ' Accepted rows are collected, but as a Sub this import gives the
                                ' caller no indication whether any row was taken over.
                                LDat_letztes_ImportDatum = ImportDatum_checken(KursDaten.KursDatum, LDat_letztes_ImportDatum)

                                ' --- Zeile fürs Einlesen vormerken
                                LDta_Kursdaten = KursDaten.UebernahmeKurs(LDta_Kursdaten)

                            End If
                            ' <=== ENDE des Einlesevorbereitung zum Anlegen Eintrag Kurstabelle

                        Else

                            ' --- Zeile mit abweichender Spaltenzahl
                            LInt_AZ_Spalten += 1                                ' für den debug.
                            ' Holds only the field count of the last deviating row.
                            LInt_Summe_Spalten = LAry_Feldinhalt.Length         ' in Summe enthaltene csv-Spalten


                        End If
                    End If
                End While

                ' --- ggf. Ausgabe, dass Textdatei fehlerhaft ist
                ' --- Auslösen einer Protokollnachricht über fehlerhafte CSV-Felder.
                Spaltenzahl_stimmt_nicht_mehr(LInt_AZ_Spalten,
                                                          10,
                                                          LInt_Summe_Spalten,
                                                          "Yahoo",
                                                          LStr_File_Name, Protokoll)

                ' --- abschließend
                ImportOK = True
                LInt_Anz_Zeilen = KurseAnzahl             ' für Ausgabe

                ' ===
                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                ' ===

#End Region 'Textdatei einlesen

#Region "Eintrag Kurstabelle"
                ' Die eingelesenen Kurse in die Zieldaten (Kurstabelle) übernehmen.
                ' --- Ab hier Zieltabelle mit eingelesenen Daten anlegen.
                Dim LStr_sql_commandText As String = FIMANAktienKurs.SQLCommandISIN

                Import_KurseDataTable(LStr_sql_commandText, ImportOK, LInt_ImportFenster, Protokoll, LDta_Kursdaten, LvGitter_ImportListe,
                                      LInt_Anz_Zeilen, LStr_File_Name,
                                      Provider,
                                      LDat_letztes_ImportDatum,
                                      LSQLServer)

#End Region 'Eintrag Kurstabelle


            Catch ex As Exception
                Anzeige("ERROR", "Import_Yahoo_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try
        Catch ex As Exception
            ImportOK = False
            Anzeige("ERROR", "Import_Yahoo_Einlesen3", ex, ex.Message, True, True, False)
        End Try

#End Region ' Einlesen

    End Sub

#End Region ' Import_Yahoo

#Region "Import_iShares2024_01"

    ''' <summary>
    '''   CSV-Datei Import iShares: Kurse aus einer CSV-Datei
    ''' in die SQL-Server Datenbank übernehmen
    ''' </summary>
    ''' <param name="LStr_File_Name">
    ''' Enthält den Pfad zur CSV-Datei
    ''' </param>
    ''' <param name="LDat_letztes_ImportDatum"></param>
    ''' <param name="Protokoll"></param>
    ''' <param name="LInt_ImportFenster">
    '''  
    ''' </param>
    ''' <param name="LBoo_Kurse_ueberschreiben"></param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <param name="LBoo_UebernahmeInStammdaten"></param>
    ''' <param name="LSQLServer"></param>
    ''' <returns></returns>
    Public Function Import_iShares2024_01(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date,
                                   ByVal Protokoll As FIMANProtokoll,
                                   ByVal LInt_ImportFenster As ImportFenster,
                                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                   ByVal LvGitter_ImportListe As ListView,
                                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                   LSQLServer As SQLDatenbank) As Boolean
        Dim IsOK As Boolean = False

#Region "Deklarationen"
        Dim LStr_sql_text As String                   ' Sql-Befehlstext

        Dim LInt_Anz_Zeilen As Integer                ' Anzahl der eingelesenen Zeilen
        Dim LStr_trenner As String                    ' Trennzeichen
        Dim KursDaten As FIMANAktienKurs              ' enthält einen Eintrag je Wert/Aktie

        Dim LStr_WKN As String = ""                   ' Wertpapierkennnummer aus der Importdatei
        Dim LInt_AZ_Spalten As Integer = 0            ' Anzahl Spalten in csv-Datei.
        Dim LInt_Summe_Spalten As Integer = 0         ' In Summe vorhandene Spalten in Datei. Für Debugging-Ausgabe.

        Dim LDat_Stand As Date                        ' Tagesdatum für das der Kurs gilt.

        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Stammdaten_Bearbeitung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        ' Alle evtl. offenen Instanzen müssen nun geschlossen sein, weil es sonst zu Inkonsistenzen kommt.
        ' Zudem kann es zum Datenbank-Lock bei weiterem Zugriff durch eine 2. Instanz kommen.
        OKON()                                        ' Alle Datentabellen vorher schließen
        Dim Provider As String = "iShares-Web"           ' Provider-Kennung iShares

        ' ====
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        ' ====


        ' Die Importlogik ist nachfolgend.

#End Region ' "Deklarationen"


        ' Die Zeilen der Textdatei werden in Kursdaten eingetragen. Anschließend werden die Kursdaten in die Datenbank übertragen.

#Region "Einlesen"

        Dim LDta_Kursdaten As DataTable                     ' nimmt die Daten zum Einlesen auf
        Dim LStr_Adress_Reader As String                    ' Formuliert die Abfrage des Datenadressreadertextes

        Dim Importstart = Now
        MDou_Beginn_Zeit = Importstart.ToOADate


#Region "Textdatei einlesen"

        ' Das Einlesen aus der CSV-Datei soll nicht mehr geändert werden. 
        ' Die 'Import -Logik' bezieht sich auf das Einlesen durch den Kurstabellenimport.
        ' Einlesevorlauf zum Anlegen in die SQL-DB

        LStr_trenner = ";"

        Dim KurseAnzahl As Integer = 0                            ' Laufende , im Import bearbeitete Aktienkurse.
        Dim ImportOK As Boolean = False
        Try

            ' ====
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            ' ====

            Dim LStr_Zeile As String                          ' eingelesener Satz als Zeichenkette

            ' --- Qelldatenleser anlegen und öffnen
            LDta_Kursdaten = FIMANAktienKurs.CreateImportTable(Provider) ' Datatable zum Einlesen der Werte aus der Textdatei wird erzeugt.

            Dim reader As StreamReader = Nothing

            Try

                ' Einlesen zum Anlegen in die Datenbank
                reader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty

                ' nimmt das kommaseparierte Datum auf
                Dim LDat_Datum_Kommasep As String
                Dim LBoo_kein_Fehler_aufgetreten As Boolean    ' zeigt an, dass ein Fehler aufgetreten ist

                While Not reader.EndOfStream

                    LBoo_kein_Fehler_aufgetreten = True

                    ' iShares wraps every field in quotes and separates fields with commas.
                    ' Replacing each "," sequence with ";" turns only the quoted field boundaries
                    ' into the split character, so commas inside a value survive. For example,
                    ' "A","B,C","D" becomes A;B,C;D once the next line removes the leftover
                    ' quotes, which gives three fields.
                    LStr_Zeile = reader.ReadLine().Replace(""",""", ";")
                    ' Removes the opening quote of the first field, the closing quote of the last
                    ' field and any quote left inside a value. A semicolon inside a value adds an
                    ' extra field, so that row no longer has 80 fields and is counted as
                    ' deviating.
                    LStr_Zeile = LStr_Zeile.Replace("""", "")

                    If LStr_Zeile.IndexOf(";") >= 0 Then

                        ' --- Zeile in ihre Spalten zerlegen
                        Dim LAry_Feldinhalt() As String = LStr_Zeile.Split(";"c)

                        ' Only rows with exactly 80 fields count as price rows. Every other line
                        ' that contains a separator goes to the else branch and is counted as
                        ' deviating.
                        If LAry_Feldinhalt.Length = 80 Then

                            ' --- Kopfdaten der iShares-Importdatei
                            '       0	Fonds,
                            '       1   Ticker,
                            '       2	Name,
                            '       3	Sektor,
                            '       4	ISIN,
                            '       5	SEDOL,
                            '       6	Gewichtung (%),
                            '       7	Bestand,
                            '       8	Marktwert,
                            '       9	Nominalwert,
                            '       10	Nominalwährung,
                            '       11	Rendite,
                            '       12	Anlageklasse,
                            '       13	Ort,
                            '       14	Börse,
                            ' ...   15 - 57 unwichtig für uns
                            '       58  Fonds PR-Zahlen,
                            ' ...   59 - 70 unwichtig für uns
                            '       71	Close,
                            '       72	cu,
                            '       73	Date


                            ' --- Wir haben eine verwertbare Zeile erkannt
                            KurseAnzahl += 1

                            ' --- Kursdaten erzeugen und füllen
                            KursDaten = New FIMANAktienKurs With {
                                .NR = KurseAnzahl,
                                .AKTIENFIRMA = LAry_Feldinhalt(2),
                                .ISIN = LAry_Feldinhalt(4),
                                .TICKER = LAry_Feldinhalt(1)}

                            ' --- Kurs geprüft einlesen
                            Dim lstr_kurs As String = PunktUmwandlung(LAry_Feldinhalt(71))
                            If Double.TryParse(lstr_kurs, KursDaten.KursClose) = False Then LBoo_kein_Fehler_aufgetreten = False

                            KursDaten.Waehrung = LAry_Feldinhalt(10)

                            ' --- Datum geprüft einlesen
                            LDat_Datum_Kommasep = LAry_Feldinhalt(73)
                            ' Only date strings of exactly ten characters are used. A row with any
                            ' other date length has already raised KurseAnzahl, but it is neither
                            ' stored nor counted as deviating, so it drops out without any
                            ' message.
                            If LDat_Datum_Kommasep.Length = 10 Then

                                ' -- Datum ist im GB-Format
                                LDat_Datum_Kommasep = Datumscheck(LDat_Datum_Kommasep)
                                If Date.TryParse(LDat_Datum_Kommasep, KursDaten.KursDatum) = False Then LBoo_kein_Fehler_aufgetreten = False

                                ' - Rest DATA-Felder
                                KursDaten.KursOpen = 0
                                KursDaten.KursHigh = 0
                                KursDaten.KursLow = 0
                                KursDaten.Umsatz = 0
                                ' WKN stays empty for this provider, so rows carry the ISIN from
                                ' field 4 and SQLCommandISIN is used below.
                                KursDaten.WKN = ""
                                KursDaten.Info = ""
                                KursDaten.ERSATZ1 = ""
                                KursDaten.ERSATZ2 = ""

                                KursDaten.SPLITTINGFAKTOR = 1
                                ' === Kurs-Datenprüfung
                                ' --- Eurokurs zum Kurs und Datum merken
                                KursDaten.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(KursDaten.Waehrung, Help.Waehrung_Nr, WaehrungDB.SQLServer)


                                ' --- Lfd. Kursdaten eintragen
                                KursDaten.PROVIDER = Provider              ' ist in Import-Tabelle für den Provider vorzusehen. 


                                ' ===> Ab hier Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                                If LBoo_kein_Fehler_aufgetreten Then

                                    KursDaten.DATUM = KursDaten.KursDatum.ToOADate
                                    ' Only accepted rows with a ten-character date reach this
                                    ' point, so only they can move the latest date.
                                    LDat_letztes_ImportDatum = ImportDatum_checken(KursDaten.KursDatum, LDat_letztes_ImportDatum)

                                    ' --- Zeile fürs Einlesen vormerken
                                    LDta_Kursdaten = KursDaten.UebernahmeKurs(LDta_Kursdaten)
                                    ' Set only when a row passed both the length check and the
                                    ' parse checks.
                                    IsOK = True
                                End If
                                ' <=== ENDE des Einlesevorbereitung zum Anlegen Eintrag Kurstabelle
                            End If

                        Else
                            LInt_AZ_Spalten += 1
                            ' Holds only the field count of the last row that did not have 80
                            ' fields.
                            LInt_Summe_Spalten = LAry_Feldinhalt.Length
                        End If
                    End If
                End While

                ' --- ggf. Ausgabe, dass Textdatei fehlerhaft ist
                ' --- Auslösen einer Protokollnachricht über fehlerhafte CSV-Felder.
                Spaltenzahl_stimmt_nicht_mehr(LInt_AZ_Spalten,
                                                          10,
                                                          LInt_Summe_Spalten,
                                                          "iShares2024_01",
                                                          LStr_File_Name, Protokoll)

                ' --- abschließend
                ImportOK = True
                LInt_Anz_Zeilen = KurseAnzahl             ' für Ausgabe

                ' ===
                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                ' ===

#End Region 'Textdatei einlesen

#Region "Eintrag Kurstabelle"
                ' Die eingelesenen Kurse in die Zieldaten (Kurstabelle) übernehmen.
                ' --- Ab hier Zieltabelle mit eingelesenen Daten anlegen.
                Dim LStr_sql_commandText As String = FIMANAktienKurs.SQLCommandISIN

                Import_KurseDataTable(LStr_sql_commandText, ImportOK, LInt_ImportFenster, Protokoll, LDta_Kursdaten, LvGitter_ImportListe,
                                      LInt_Anz_Zeilen, LStr_File_Name,
                                      Provider,
                                      LDat_letztes_ImportDatum,
                                      LSQLServer)

#End Region 'Eintrag Kurstabelle


            Catch ex As Exception
                Anzeige("ERROR", "Import_Blackrock_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try
        Catch ex As Exception
            ImportOK = False
            ' The log keys for this import are Import_Blackrock_Einlesen and
            ' Import_Blackrock_Einlesen3.
            Anzeige("ERROR", "Import_Blackrock_Einlesen3", ex, ex.Message, True, True, False)
        End Try

#End Region ' Einlesen

        Return IsOK
    End Function


#End Region ' Import_iShares


#End Region ' Importsparte

End Module
