Option Strict Off
Option Explicit On

Imports WebBrowser = System.Windows.Forms.WebBrowser
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO


Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the dividend entry form, then refills the dividend list for the share. Each row
    ''' carries the record NR in its Tag so that change and delete can find it.
    ''' </summary>
    Private Sub Dividende_auflisten(ByVal AktienName As FIMANAktienName, LSQLServer As SQLDatenbank)

        Dim anz As Integer
        Dim MFont_fett As System.Drawing.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)


        BitteWarten_Anzeigen(True)
        Info_Zeile("INFO", "Die Dividenden werden geladen")

        Try

            'Beleg anzeigen
            Dividende_New()


            LvDividende.Items.Clear()
            Dim liste As List(Of FIMANAktienDividende) = FIMANAktienDividende.ReadListe(LSQLServer, AktienName, False, FIMANMandant.GMandant)
            If liste.Count > 0 Then

                For Each item As FIMANAktienDividende In liste

                    ' Day-first date, used both as the first column and as the tooltip.
                    Dim datum As String = Format(item.Datum, "dd.MM.yyyy")
                    Dim lvitem As New ListViewItem(datum)

                    lvitem.SubItems.Add(item.Jahr.ToString)
                    lvitem.SubItems.Add(item.Monat.ToString)

                    lvitem.SubItems.Add(Helper.Zahlformat(item.Dividende, ZAHLFORMAT_ART.KURSE, True, True, 2))
                    lvitem.SubItems.Add(item.Waehrung)
                    lvitem.Tag = item.NR
                    lvitem.ToolTipText = datum

                    ' Dividendenliste füllen
                    LvDividende.Items.Add(lvitem)

                    anz += 1
                Next

            End If

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "Dividende_auflisten", ex, ex.Message)

        End Try
        ' Runs after the Try block, so the wait display and status line are reset even when
        ' loading fails.
        BitteWarten_Anzeigen(False)
        Info_Zeile("", "")

    End Sub
    Private Sub SchnellInfos_anzeigen(aktienName As FIMANAktienName)

        ' Quick info is loaded only while the current tab is shown. On other tabs nothing is
        ' loaded.
        If TcStammdaten.SelectedTab.Name = TpAktuell.Name Then

            'Gernerelle Werte
            'Schnellanzeige Chart
            If FIMANAktienName.Kursverwaltung_Schnellanzeige_Chart Then
                panSchnellChart.Visible = False
                Liste_füllen_AKTIENKURSE(aktienName, True, chaSchnellHistory, Help.Zeitraum_ermitteln(FIMANParameter.GInt_max_Anzahl_Schnellchart), Now.ToOADate, False)
                panSchnellChart.Visible = True
            Else
                panSchnellChart.Visible = False
            End If
            'Schnellanzeige News
            If FIMANAktienName.Kursverwaltung_Schnellanzeige_News Then
                PanSchnellNews.Visible = False
                Liste_füllen_Nachrichten(LvSchnellNews)
                PanSchnellNews.Visible = True
            Else
                PanSchnellNews.Visible = False
            End If

        Else

        End If

    End Sub
    ''' <summary>
    ''' Category mode: only the master data tab stays usable, and the selected chart and quote
    ''' numbers are cleared so no earlier share stays active.
    ''' </summary>
    Public Sub Kategorien_auflisten(ByVal LSQLServer As SQLDatenbank, ByVal LStr_Kategorie As String)

        TpStammdaten.Enabled = True
        TxtAktie.Enabled = False
        TpHistorischeKurse.Enabled = False
        TpNotizen.Enabled = False
        TpKGV.Enabled = False
        TpBoerseHeute.Enabled = False
        TpBeteiligungen.Enabled = False
        TpLinks.Enabled = False
        TpVotum.Enabled = False
        TpEntwicklung.Enabled = False
        LblKategorie.Visible = True
        lblGesellschaft.Visible = False

        '1. Kategorien in die Combobox schreiben
        Darstellen_KATEGORIEN(LStr_Kategorie)

        Aktien_Modul.GStr_Aktien_Chart_Nummer = ""
        MStr_Aktiename_KurseNummer = ""

        Select Case TcKursverwaltung.SelectedTab.Name

            Case TpStammdaten.Name
                MBoo_Änderung_Stamm = False

            Case TpNachrichten.Name

                MStr_Aktiename_Info = MStr_Aktiename_Kurse
                Liste_füllen_NachrichtenKategorien(LvNews, LStr_Kategorie)

            Case TpNotizen.Name

                MStr_Aktiename_Info = MStr_Aktiename_Kurse
                Liste_füllen_AKTIENINFO(LSQLServer, LStr_Kategorie)
                RtbNotizenBemerkungen.Text = ""
                RTF_zurücksetzen()

            Case Else

        End Select

    End Sub
    Public Sub Beteiligungen_anzeigen()

        SetMode()

        ' Nothing is loaded unless a share is selected.
        If MStr_Aktiename_Kurse <> "" Then

            BitteWarten_Anzeigen(True)

            LvBeteiligungen.Items.Clear()
            LvAnteilseigner.Items.Clear()
            Beteiligungen_auflisten(LvBeteiligungen)

            LvBeteiligungen.Refresh()
            LvAnteilseigner.Refresh()

            BitteWarten_Anzeigen(False)

        End If

    End Sub
    Public Sub Beteiligungen_auflisten(ByVal LvListe As ListView)

        Verbindungen_auflisten(FIMANDatenbank.GSQLServer, LvListe)

    End Sub
    ''' <summary>
    ''' Lists the companies this share holds stakes in, and the holders of this share, found by the
    ''' WKN, ISIN and ticker typed in the form.
    ''' </summary>
    Public Sub Verbindungen_auflisten(ByVal LSQLServer As SQLDatenbank, ByVal LvListe As ListView)

        Dim anz As Integer
        Dim TextDaten As String = ""
        Dim MFont_fett As System.Drawing.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)

        BitteWarten_Anzeigen(True)
        Info_Zeile("INFO", "Die Nachrichten werden geladen")

        ' The user's text is wrapped in % wildcards. An empty box gives "%%", which as a LIKE
        ' pattern matches any value.
        Dim SuchWKN As String = "%" & txtWKN.Text & "%"
        Dim SuchISIN As String = "%" & txtISIN.Text & "%"
        Dim SuchTicker As String = "%" & txtTicker.Text & "%"

        Try

            Dim Liste = FIMANAktienBeteiligungen.ReadListe(SuchWKN, SuchISIN, SuchTicker, SuchWKN, SuchISIN, SuchTicker, LSQLServer, FIMANMandant.GMandant)

            If Liste.Count > 0 Then
                For Each item In Liste

                    TextDaten = ""
                    If item.TOCHTER_NAME <> "" Then
                        TextDaten = item.TOCHTER_NAME
                    Else
                        Dim CAktie As New FIMANAktienName

                        ' The lookups run in the order ISIN, KENNNR, ticker, and each hit
                        ' overwrites the text, so a ticker hit wins over KENNNR and KENNNR over
                        ' ISIN. A failed later lookup keeps the earlier name.
                        If item.TOCHTER_ISIN <> "" Then
                            If CAktie.ReadSuchtext(item.TOCHTER_ISIN, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If
                        If item.TOCHTER_KENNNR <> "" Then
                            If CAktie.ReadSuchtext(item.TOCHTER_KENNNR, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If
                        If item.TOCHTER_TICKER <> "" Then
                            If CAktie.ReadSuchtext(item.TOCHTER_TICKER, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If

                    End If

                    ' Rows whose side cannot be resolved to a name are left out of this list. The
                    ' same row can still appear in the holders list below.
                    If TextDaten <> "" Then
                        Dim LLvItem As New System.Windows.Forms.ListViewItem(TextDaten)

                        LLvItem.Tag = item.NR
                        LLvItem.SubItems.Add(Format(item.Datum, "dd.MM.yyyy"))
                        LLvItem.SubItems.Add(item.Prozent)
                        LLvItem.ToolTipText = TextDaten
                        LvBeteiligungen.Items.Add(LLvItem)
                    End If

                    'Anteilseigner
                    TextDaten = ""
                    If item.HAUPT_NAME <> "" Then
                        TextDaten = item.HAUPT_NAME
                    Else
                        Dim CAktie As New FIMANAktienName

                        If item.HAUPT_ISIN <> "" Then
                            If CAktie.ReadSuchtext(item.HAUPT_ISIN, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If
                        If item.HAUPT_KENNNR <> "" Then
                            If CAktie.ReadSuchtext(item.HAUPT_KENNNR, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If
                        If item.HAUPT_TICKER <> "" Then
                            If CAktie.ReadSuchtext(item.HAUPT_TICKER, LSQLServer, FIMANMandant.GMandant) Then
                                TextDaten = CAktie.AKTIE
                            End If
                        End If

                    End If

                    If TextDaten <> "" Then
                        Dim LLvItem As New System.Windows.Forms.ListViewItem(TextDaten)

                        LLvItem.Tag = item.NR
                        LLvItem.SubItems.Add(Format(item.Datum, "dd.MM.yyyy"))
                        LLvItem.SubItems.Add(Helper.Zahlformat(item.Prozent, ZAHLFORMAT_ART.KURSE, True, False, 2))
                        LLvItem.ToolTipText = TextDaten
                        LvAnteilseigner.Items.Add(LLvItem)
                    End If
                    anz += 1
                Next

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Verbindungen_auflisten", ex, ex.Message)

        End Try
        ' Runs after the Try block, so the wait display is cleared even when reading the links
        ' fails.
        BitteWarten_Anzeigen(False)
        Info_Zeile("", "")

    End Sub

    Public Sub Verknuepfungen_Delete()

        If GBoo_Berechnung_läuft = False Then
            Dim antwort As Integer
            antwort = MsgBox("Wollen Sie diesen Wert wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
            If antwort = vbYes Then

                ' While the flag is set, the delete and change routines refuse to run and ask the
                ' user to try later.
                GBoo_Berechnung_läuft = True

                ' The Tag holds the record NR that was stored when the list was filled.
                Dim NR As Integer = Helper.Get_Tag(LvVerknuepfungenZu)

                Loeschen_Verknuepfung(MAktienName, FIMANDatenbank.GSQLServer, NR)

                GBoo_Berechnung_läuft = False

            Else ' wird ausgeführt,wenn antwort vbNo ist

            End If
        Else
            Agenten_Speak("Verknuepfung löschen", "Es laufen derzeit Berechnungen. Bitte den Löschauftrag später nochmals erteilen.")
        End If

    End Sub
    Public Sub Dividende_Delete()

        If GBoo_Berechnung_läuft = False Then
            Dim antwort As Integer
            antwort = MsgBox("Wollen Sie diesen Wert wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
            If antwort = vbYes Then

                GBoo_Berechnung_läuft = True

                ' The Tag holds the dividend NR set in Dividende_auflisten.
                Dim NR As Integer = Helper.Get_Tag(LvDividende)

                Loeschen_Dividende(MAktienName, FIMANDatenbank.GSQLServer, NR)

                GBoo_Berechnung_läuft = False

            Else ' wird ausgeführt,wenn antwort vbNo ist

            End If
        Else
            Agenten_Speak("Dividende löschen", "Es laufen derzeit Berechnungen. Bitte den Löschauftrag später nochmals erteilen.")
        End If

    End Sub

    Public Sub Verknuepfungen_New()

        'beleg anzeigen
        DtpVerknuepfungDatum.Value = Now

        TxtVerknuepfungAktie.Text = ""
        TxtVerknuepfungBemerkung.Text = ""

        'Rückgabewerte 
        LbLVerknuepfungISIN.Text = ""
        LbLVerknuepfungTicker.Text = ""
        LbLVerknuepfungUID.Text = ""
        LbLVerknuepfungWKN.Text = ""

        ' Registerstatus auf Initial
        MBoo_Änderung_Dividende = False

        ' Tabelle Anzeigen
        TabellenAnzeigeVerknuepfungen()

    End Sub
    Public Sub Dividende_New()

        'Belege anzeigen
        TxtDividendeMonat.Text = ""
        TxtDividendeJahr.Text = ""
        TxtDividendeBetrag.Text = ""
        TxtDividendeProvider.Text = ""
        TxtDividendeLink.Text = ""
        ' New dividends default to EUR.
        CboDividendeWaehrung.Text = "EUR"

        'Rückgabewerte 
        LblDividendeUID.Text = ""

        ' Fokus auf das Monatsfeld setzen
        TxtDividendeMonat.Focus()

        ' Registerstatus auf Initial
        MBoo_Änderung_Dividende = False

        ' Tabelle Anzeigen
        TabellenAnzeigeDividende()

    End Sub

    Public Sub Verknuepfungen_Change()

        If GBoo_Berechnung_läuft = False Then

            Dim LAktienVerknuepfungen As New FIMANAktienVerknuepfungen
            LAktienVerknuepfungen = Verknuepfungen_uebernehmen(True, LAktienVerknuepfungen)

            Dim NR As Integer = Helper.Get_Tag(LvVerknuepfungenZu)

            LAktienVerknuepfungen.NR = NR

            If AktienVerknuepfungen_aendern(LAktienVerknuepfungen, FIMANDatenbank.GSQLServer) Then

                'Ermittlung Onlinedaten
                VerknuepfungenOnline_aendern(webBrowser1, LAktienVerknuepfungen)

                Verknuepfungen_New()

                Aktie_suchen()

                VerknuepfungenZu_auflisten(MAktienName, FIMANDatenbank.GSQLServer)

            Else
                Info_Zeile("ERROR", "Ein Fehler ist bei der Änderung der Verknuepfung (" & LAktienVerknuepfungen.TOCHTER_NAME & ") aufgetreten. Bitte nochmals probieren.")
                Agenten_Speak("Fehler bei Änderung", "Ein Fehler ist bei der Änderung der Verknuepfung aufgetreten. Bitte nochmals probieren.")
            End If
        Else
            Info_Zeile("INFO", "Bitte warten Sie mit einer Änderung den Daten-Import ab.")
            Agenten_Speak("Änderung", "Bitte warten Sie mit einer Änderung den Daten-Import ab.")
        End If

    End Sub
    Public Sub Dividende_Change()

        If GBoo_Berechnung_läuft = False Then

            Dim LAktienDividende As New FIMANAktienDividende
            LAktienDividende = Dividende_uebernehmen(True, LAktienDividende)

            ' NR comes from the selected list entry, so the change is written to that record
            ' rather than to a new one.
            Dim NR As Integer = Helper.Get_Tag(LvDividende)

            LAktienDividende.NR = NR

            If AktienDividende_aendern(LAktienDividende, FIMANDatenbank.GSQLServer) Then

                'Ermittlung Onlinedaten
                DividendeOnline_aendern(webBrowser1, LAktienDividende)

                Dividende_New()

                Aktie_suchen()

                Dividende_auflisten(MAktienName, FIMANDatenbank.GSQLServer)

            Else
                Info_Zeile("ERROR", "Ein Fehler ist bei der Änderung der Dividende (" & LAktienDividende.AktienFirma & ") aufgetreten. Bitte nochmals probieren.")
                Agenten_Speak("Fehler bei Änderung", "Ein Fehler ist bei der Änderung der Dividende aufgetreten. Bitte nochmals probieren.")
            End If
        Else
            Info_Zeile("INFO", "Bitte warten Sie mit einer Änderung den Daten-Import ab.")
            Agenten_Speak("Änderung", "Bitte warten Sie mit einer Änderung den Daten-Import ab.")
        End If

    End Sub

    Public Sub Verknuepfungen_Add()

        Dim LAktienVerknuepfungen As New FIMANAktienVerknuepfungen
        LAktienVerknuepfungen = Verknuepfungen_uebernehmen(True, LAktienVerknuepfungen)

        'UID erzeugen
        LAktienVerknuepfungen.UID = "V" & Guid.NewGuid.ToString

        'Ermittlung Onlinedaten
        VerknuepfungenOnline_add(webBrowser1, LAktienVerknuepfungen)


        If LAktienVerknuepfungen.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then

            Info_Zeile("INFO", "Verknüpfung wurde gespeichert")

            Verknuepfungen_New()
            VerknuepfungenZu_auflisten(MAktienName, FIMANDatenbank.GSQLServer)

        Else
            Meldung_UebernameNichtMoeglich("Verknüpfung")
        End If

    End Sub
    Public Sub Dividende_Add()

        Dim LAktienDividende As New FIMANAktienDividende
        LAktienDividende = Dividende_uebernehmen(True, LAktienDividende)

        'UID erzeugen
        LAktienDividende.UID = "D" & Guid.NewGuid.ToString

        'Ermittlung Onlinedaten
        DividendeOnline_add(webBrowser1, LAktienDividende)


        If LAktienDividende.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then

            Info_Zeile("INFO", "Kurs wurde gespeichert")

            Dividende_New()
            Dividende_auflisten(MAktienName, FIMANDatenbank.GSQLServer)

        Else
            Meldung_UebernameNichtMoeglich("Dividende")
        End If

    End Sub

    Public Sub BoerseHeute_heute(ByVal AktienName As FIMANAktienName, LSQLServer As SQLDatenbank)

        SetMode()

        '20180516 gerändert
        Dim LDat_VonDatum As DateTime = CDate(Format(Now, "dd.MM.yyyy 00:00"))
        ' Under Option Strict Off the string converts to DateTime implicitly, the same way CDate
        ' does above.
        Dim LDat_BisDatum As DateTime = Format(Now, "dd.MM.yyyy 23:59")

        BoerseHeute_Grafik_darstellen(AktienName, LDat_VonDatum, LDat_BisDatum, LSQLServer)

    End Sub
    Public Sub BoerseHeute_gestern(ByVal AktienName As FIMANAktienName, LSQLServer As SQLDatenbank)

        '20180516 gerändert
        Dim LDat_VonDatum As DateTime = CDate(Format(Now.AddDays(-1), "dd.MM.yyyy 00:00"))
        Dim LDat_BisDatum As DateTime = CDate(Format(Now.AddDays(-1), "dd.MM.yyyy 23:59"))

        BoerseHeute_Grafik_darstellen(AktienName, LDat_VonDatum, LDat_BisDatum, LSQLServer)

    End Sub
    Public Sub BoerseHeute_vorgestern(ByVal AktienName As FIMANAktienName, LSQLServer As SQLDatenbank)

        '20180516 gerändert
        Dim LDat_VonDatum As DateTime = CDate(Format(Now.AddDays(-2), "dd.MM.yyyy 00:00"))
        Dim LDat_BisDatum As DateTime = CDate(Format(Now.AddDays(-2), "dd.MM.yyyy 23:59"))

        BoerseHeute_Grafik_darstellen(AktienName, LDat_VonDatum, LDat_BisDatum, LSQLServer)

    End Sub
    ''' <summary>
    ''' Draws one day's intraday chart for the share, drawn against the stored close as the
    ''' previous-day reference.
    ''' </summary>
    Public Sub BoerseHeute_Grafik_darstellen(ByVal AktienName As FIMANAktienName, LDat_DatumVon As DateTime,
                                             LDat_DatumBis As DateTime, LSQLServer As SQLDatenbank)

        Dim LStr_Aktiename As String

        Dim LDou_alter_Kurs As Double = 0

        LStr_Aktiename = MStr_Aktiename_Kurse

        Label19.Text = ""
        Label21.Text = ""
        Label25.Text = ""
        Label27.Text = ""


        Try

            Dim LAktienKurs As New FIMANAktienKurs
            ' When no stored quote is found, the reference close stays 0 and the previous-day
            ' label is later left blank.
            If LAktienKurs.ReadWknIsinKuerzel(Helper.Trim(AktienName.ISIN), Helper.Trim(AktienName.WKN), Helper.Trim(AktienName.TICKER), 1, LSQLServer,
                                              AktienName.SPLITTINGFAKTOR, AktienName.AKTIENART,
                                              FIMANMandant.GMandant) = True Then
                If AktienName.AKTIENART <> 8 Then
                    ' Scales the stored close to the share's current split factor, e.g. close 100
                    ' stored at factor 1 with the share now at factor 2 gives 50. For AKTIENART 8
                    ' the close is taken unscaled.
                    LDou_alter_Kurs = LAktienKurs.KursClose * LAktienKurs.SPLITTINGFAKTOR / AktienName.SPLITTINGFAKTOR
                Else
                    LDou_alter_Kurs = LAktienKurs.KursClose
                End If
            End If



            ' The title is the share name, a space and the start date as dd.MM.yyyy.
            Chart_zeichnen_ausDB(AktienName.NR, LStr_Aktiename & Space(1) & Format(LDat_DatumVon, "dd.MM.yyyy"),
                                 LDat_DatumVon, LDat_DatumBis, LDou_alter_Kurs)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BoerseHeute_Grafik_darstellen", ex, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the intraday quotes between the two dates, sorts them, fills the chart and sets the
    ''' price labels. Each stage has its own error handler, so a failure in the chart still lets the
    ''' labels be set.
    ''' </summary>
    Public Sub Chart_zeichnen_ausDB(ByVal LDou_AktienNr As Double, LStr_Titel As String, LDat_DatumVon As DateTime, LDat_DatumBis As DateTime, LDou_alter_Kurs As Double, Optional ByVal LDou_altes_Datum As Double = 0)

        Try

            '20200812 es macht derzeit reine logische Sinn, ein
            ' wenn kein Datum mitgegeben wird, das aktuelle Datum zu nehmen
            If LDat_DatumVon = Nothing Then
                ' A DateTime compared with Nothing tests against its default value, 01.01.0001
                ' 00:00, so a caller passing no start date gets today from midnight.
                LDat_DatumVon = Format(Now, "dd.MM.yyyy 00:00")
            End If

            Dim uhrZeit As String = FIMANParameter.GStr_Boerse_heute_BoersenschlussZeit1

            ' Hier wird kein File geschrieben 
            Dim a As Integer
            a = FreeFile()


            Info_Zeile("INFO", "zeichne " & LStr_Titel)

            ' Daten Holen vom aktuellen Datum ab
            ' Datenanbindung Client-Server
            Dim LSQLDatenbankliste As List(Of FIMANAktienKurs) = Intraday_TagesKurse_Laden(FIMANDatenbank.GSQLServer, LDou_AktienNr, LDat_DatumVon, LDat_DatumBis)

            Dim LDou_Close As Double = 0

            If LSQLDatenbankliste.Count > 0 Then

                Try

                    ' Sortieren und berechnen
                    Dim i As Integer
                    Dim j As Integer
                    Dim links As Integer
                    Dim rechts As Integer

                    ' Boerse_Heute_sortieren

                    Dim Vergleichswert As Double ' Das ist der zu vergleichende Wert
                    Dim temp As FIMANAktienKurs
                    links = 0
                    rechts = LSQLDatenbankliste.Count - 1
                    i = links
                    j = rechts

                    ' One partition pass of a quicksort over DATUM, pivoting on the middle entry.
                    ' (links + rechts) / 2 is a Double and is rounded to an index with banker's
                    ' rounding, e.g. (0 + 3) / 2 = 1.5 gives index 2 and (0 + 5) / 2 = 2.5 gives
                    ' index 2.
                    Vergleichswert = LSQLDatenbankliste((links + rechts) / 2).DATUM  ' dies ist der zu vergleichende Wert
                    Do
                        ' Both inner scans stop at the pivot entry at the latest, so i and j stay
                        ' inside the list.
                        Do While LSQLDatenbankliste(i).DATUM < Vergleichswert
                            i = i + 1
                        Loop
                        Do While LSQLDatenbankliste(j).DATUM > Vergleichswert
                            j = j - 1
                        Loop
                        If i <= j Then
                            ' Tauschen
                            temp = LSQLDatenbankliste(i)
                            LSQLDatenbankliste(i) = LSQLDatenbankliste(j)
                            LSQLDatenbankliste(j) = temp

                            i = i + 1
                            j = j - 1
                        End If
                    Loop While i <= j
                    LSQLDatenbankliste.Sort(Function(x, y) x.DATUM.CompareTo(y.DATUM))


                    Dim LDou_Kursmin As Double = 0
                    Dim LDou_Kursmax As Double = 0
                    For i = 1 To LSQLDatenbankliste.Count - 1
                        LSQLDatenbankliste(i).KursCloseBereinigt = LSQLDatenbankliste(i).KursCloseBereinigt
                        ' A minimum of 0 means "not yet set", so the first close looked at becomes
                        ' the minimum.
                        If (LSQLDatenbankliste(i).KursCloseBereinigt < LDou_Kursmin) Or (LDou_Kursmin = 0) Then LDou_Kursmin = LSQLDatenbankliste(i).KursCloseBereinigt
                        If LSQLDatenbankliste(i).KursCloseBereinigt > LDou_Kursmax Then LDou_Kursmax = LSQLDatenbankliste(i).KursCloseBereinigt
                    Next i

                    ' Der Open Wert wird da nur auf den Vortageskurs gesetzt, deshalb muss er auch kleiner bzw. grösser Min bzw. Max sein
                    If LDou_alter_Kurs < LDou_Kursmin Then LDou_Kursmin = LDou_alter_Kurs
                    If LDou_alter_Kurs > LDou_Kursmax Then LDou_Kursmax = LDou_alter_Kurs

                    ' Count / 4 is rounded with banker's rounding, e.g. 10 / 4 = 2.5 gives 2 and
                    ' 14 / 4 = 3.5 gives 4.
                    Dim LInt_Intervall As Integer = LSQLDatenbankliste.Count / 4

                    Info_Zeile("INFO", "Der Chart für " & LeftS(LStr_Titel, 25) & " wird aufgebaut")

                    ' ChaBoerseHeute während des Aufbaus ausblenden
                    ChaBoerseHeute.Visible = False

                    Dim Anzeigelinien As Boolean = True     ' Ein Standardwert
                    Dim Anzeigeanzahl As Integer = 30       ' Ein Standardwert
                    Chart_darstellen(LSQLDatenbankliste, ChaBoerseHeute, ChartArt.Vortageskurs, LDou_alter_Kurs,
                                                 MInt_Aktien_Art, MStr_Aktiename_Kurse,
                                                 False, False, False, Anzeigelinien, ZeitAnzeige.Tag, Anzeigeanzahl)

                    ' 20200826
                    ' Nach der Chart-Erstellung prüfen, ob Werte vorhanden waren
                    If LSQLDatenbankliste.Count > 2 Then

                        ChaBoerseHeute.Visible = True
                        lblInfoKeinChart.Visible = False

                    Else
                        ChaBoerseHeute.Visible = False

                        lblInfoKeinChart.Visible = True
                    End If

                Catch ex As Exception

                    Fehler.Anzeige("ERROR", "Chard_zeichnen_ausDB", ex, ex.Message)

                End Try

                ' The last entry after the sorting pass gives the close shown. LDou_Close stays 0
                ' when the list is empty, and the display block below depends on that.
                LDou_Close = LSQLDatenbankliste(LSQLDatenbankliste.Count - 1).KursCloseBereinigt

            Else
                ChaBoerseHeute.Visible = False
                lblInfoKeinChart.Visible = True
                Info_Zeile("INFO", "für " & LStr_Titel & " ist kein Chart vorhanden.")
            End If

            Try

                ' Messanzeigen versorgen
                If LDou_Close <> 0 Then

                    ' aktueller Kurs
                    Label19.Text = Helper.Zahlformat(LDou_Close)

                    ' Differenz zum Vortag
                    Label21.Text = Helper.Zahlformat(LDou_Close - LDou_alter_Kurs)

                    ' Vortag
                    If LDou_alter_Kurs <> 0 Then
                        lblTief52Datum.Text = Helper.Zahlformat(LDou_alter_Kurs)
                    Else
                        lblTief52Datum.Text = ""
                    End If

                    Label25.Text = Format(Date.FromOADate(LSQLDatenbankliste(LSQLDatenbankliste.Count - 1).DATUM), "dd.MM.yy")
                    Label27.Text = Format(Date.FromOADate(LSQLDatenbankliste(LSQLDatenbankliste.Count - 1).DATUM), "HH:mm")

                End If

                Info_Zeile("INFO", LStr_Titel & " ist gezeichnet.")

            Catch ex As Exception

                Fehler.Anzeige("ERROR", "Chart_zeichnen_ausDB2", ex, ex.Message)

            End Try
        Catch ex As Exception

            Fehler.Anzeige("ERROR", "Chart_zeichnen_ausDB3", ex, ex.Message)

        End Try

    End Sub

    Private Sub Liste_füllen_KGV(ByVal LSQLServer As SQLDatenbank, LStr_Aktiename As String, LStr_WKN As String, LStr_ISIN As String, LStr_Kuerzel As String)

        SetMode()

        ' With a blank name no list is loaded, but the status line and wait display are still
        ' reset below.
        If Trim(LStr_Aktiename) <> "" Then

            BitteWarten_Anzeigen(True)

            Try

                Info_Zeile("INFO", "Die KGV-Liste wird geladen")

                LvKGV.Items.Clear()

                Dim Liste = FIMANAktienKGV.readListe(Helper.Trim(LStr_Aktiename), Helper.Trim(LStr_WKN), Helper.Trim(LStr_ISIN), Helper.Trim(LStr_Kuerzel), LSQLServer, FIMANMandant.GMandant)


                If Liste.Count > 0 Then
                    For Each item In Liste

                        Dim lvitem As New ListViewItem(item.ZEITRAUM)

                        lvitem.SubItems.Add(Format(Date.FromOADate(item.DATUM), "dd.MM.yyyy"))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.KGV, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.KCV, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.RENDITE, 0))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.GEWINN_WACHSTUM, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.DIVIDENDE, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.UMSATZ, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.UMSATZWACHSTUM, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(Helper.Zahlformat(item.MARKTKAPITAL, ZAHLFORMAT_ART.KURSE))
                        lvitem.SubItems.Add(item.INFOS)

                        lvitem.Tag = item.NR
                        lvitem.ToolTipText = item.ZEITRAUM
                        ' KGV-Liste füllen
                        LvKGV.Items.Add(lvitem)

                    Next

                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "LISTE_FUELLEN_KGV2", ex, ex.Message)
            End Try

        End If

        Info_Zeile("", "")
        BitteWarten_Anzeigen(False)

    End Sub
    Public Sub RTF_zurücksetzen()
        RtbNotizenBemerkungen.SelectionFont = New System.Drawing.Font("MS Sans Serif", 10, FontStyle.Bold)
    End Sub

End Class
