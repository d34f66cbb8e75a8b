Imports FIMAN
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Global.FIMAN
Partial Public Class Aktien_BoerseHeute
    Inherits System.Windows.Forms.Form


    Public Sub Kurse_darstellen(ByVal LStr_INI As String, ByVal LInt_Tag_ab_heute As Integer, ByVal LBoo_Intraday_Update_Rolle_Server As Boolean, ByVal Protokoll As FIMANProtokoll, LSQLServer As SQLDatenbank, LInt_ImportFenster As ImportFenster)
        Try
            '+++++Kurse Favoriten in Array
            If FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(0) > 0 Then
                Favoriten_Fenster(0).Visible = True
            Else
                Favoriten_Fenster(0).Visible = False
            End If
            If FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(1) > 0 Then
                Favoriten_Fenster(1).Visible = True
            Else
                Favoriten_Fenster(1).Visible = False
            End If
            If FIMANParameter.GKla_IntradayKurse_NeueWerte_Inhalt.Count > 0 Then
                NeueWerte_Fenster.Visible = True
            Else
                NeueWerte_Fenster.Visible = False
            End If
            KurseAbfragen(LStr_INI, LInt_Tag_ab_heute, LBoo_Intraday_Update_Rolle_Server, Protokoll, LSQLServer, LInt_ImportFenster)
            ' The lists are filled after the quote query, so they show the freshly requested
            ' prices.
            auflisten_Favoriten(True, False)
            auflisten_NeueWerte(True, False)
            ' The buttons are only enabled again when every step above succeeded. After an error
            ' they keep their previous state.
            btnAktualisieren.Enabled = True
            btnEnde.Enabled = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Boerse_heute_News_darstellen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    'Nachrichten in Listview auflisten
    Public Sub News_auflisten(ByVal LStr_INI As String, ByVal LBoo_heute As Boolean, ByVal LInt_Tag_ab_heute As Integer, LSQLServer As SQLDatenbank)
        Try
            ' With the setting off, the whole news panel is hidden and the unread count is not
            ' refreshed.
            If INIFile.Auslesen(LStr_INI + "Fenster", "INTRADAY_DarstellenNachrichten", True, 0) = True Then
                News_Fenster.Visible = True
                ' The module returns the number of unread items, which is also kept in the form
                ' field.
                MInt_ungelesene_Nachrichten = Aktien_Modul.News_auflisten(LSQLServer, LvNews, "", False, LBoo_heute, LInt_Tag_ab_heute, LvProtokoll, "", 0, 0)
                lblAnzahlUngelesen.Text = "(" + MInt_ungelesene_Nachrichten.ToString + ")"
            Else
                News_Fenster.Visible = False
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Boerse_heute_News_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub anzeigen_Einzelwerte(ByVal LStr_INI As String, ByVal LDat_aktuellesDatum As DateTime, ByVal LInt_Tage_zurueck As Integer, LSQLServer As SQLDatenbank)
        Dim LInt_Chart_Nummer As Integer
        Try
            Info_Zeile("INFO", "'Boerse-heute' Mini-Charts zeichnen", "", False)
            ' Slots are numbered 1 to 20. Slots beyond the tile count are hidden, so tiles left
            ' over from an earlier, longer favourites list disappear.
            For LInt_Chart_Nummer = 1 To 20
                If LInt_Chart_Nummer <= FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(4) Then
                    ' The setting is read once per slot. When it is off, the info line is logged
                    ' once for each slot within the count.
                    If INIFile.Auslesen(LStr_INI + "Fenster", "INTRADAY_DarstellenEinzelwerte", True, 0) = True Then
                        ' An empty favourites cell within the count leaves its tile's visibility
                        ' unchanged from the previous call.
                        If FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 4) IsNot Nothing Then
                            Dim Lstr_Eintrag As String = Format(MDat_Datum_Abfrage, "yyyyMMdd") + FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 4).AKTIE
                            Einzelwerte_darstellen_ausDB(FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 4), LInt_Chart_Nummer, LDat_aktuellesDatum, LInt_Tage_zurueck, LSQLServer)
                        End If
                    Else
                        Metro_Fenster(LInt_Chart_Nummer).Visible = False
                        Info_Zeile("INFO", "Einzelwerte sind deaktiviert, kann in den Einstellungen aktiviert werden.", "", False)
                    End If
                Else
                    Metro_Fenster(LInt_Chart_Nummer).Visible = False
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Boerse_heute_MiniCharts_zeichnen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub MiniCharts_zeichnen(ByVal LStr_INI As String, ByVal LDat_aktuellesDatum As DateTime, ByVal LInt_Tag_ab_heute As Integer)
        Dim LInt_Chart_Nummer As Integer
        Try
            Info_Zeile("INFO", "'Boerse-heute' Mini-Charts zeichnen", "", False)
            ' This is the same 1 to 20 slot scheme as the tiles, but the count and cells come from
            ' favourites type 3.
            For LInt_Chart_Nummer = 1 To 20
                If LInt_Chart_Nummer <= FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(3) Then
                    If INIFile.Auslesen(LStr_INI + "Fenster", "INTRADAY_DarstellenMiniChart", True, 0) = True Then
                        If FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3) IsNot Nothing Then
                            Dim Lstr_Eintrag As String = Format(MDat_Datum_Abfrage, "yyyyMMdd") + FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3).AKTIE
                            Dim Lstr_Titel As String = ""
                            ' The title only carries a date when a query date has been set,
                            ' meaning it differs from the default DateTime.
                            If MDat_Datum_Abfrage <> Nothing Then
                                Lstr_Titel = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3).AKTIE + Space(1) + Format(MDat_Datum_Abfrage, "dd.MM.yyyy")
                            Else
                                Lstr_Titel = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3).AKTIE
                            End If
                            Chart_zeichnen_ausDB(1, FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3).NR_AKTIE, Lstr_Titel, LInt_Chart_Nummer, LDat_aktuellesDatum, FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Chart_Nummer, 3).KURS_ALT, 0)
                        End If
                    Else
                        MiniChart_Fenster(LInt_Chart_Nummer).Visible = False
                        Info_Zeile("INFO", "Mini-Chart sind deaktiviert, kann in den Einstellungen aktiviert werden.", "", False)
                    End If
                Else
                    MiniChart_Fenster(LInt_Chart_Nummer).Visible = False
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Boerse_heute_MiniCharts_zeichnen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Einzelwerte_darstellen_ausDB(ByVal Aktie As KursWert, ByVal LInt_Chart_Nummer As Integer, ByVal LDat_aktuellesDatum As DateTime, ByVal LInt_Tage_zurueck As Integer, LSQLServer As SQLDatenbank)
        Dim LDou_Boerse_heute_Kurs_aktuell As Double = 0
        ' The date is held as an OLE Automation double, the same form as the quote's DATUM, and is
        ' converted back with Date.FromOADate.
        Dim LDou_Boerse_heute_Datum_aktuell As Double = 0
        Info_Zeile("INFO", "zeige " + Aktie.AKTIE, "", False)
        Dim LDou_Boerse_heute_Kurs_alt As Double = Aktie.KURS_ALT
        Dim LListe_Intraday_Gestern As List(Of FIMANAktienKurs) = Aktien_Modul.Intraday_TagesKurse_Laden(LSQLServer, Aktie.NR_AKTIE)
        If LListe_Intraday_Gestern.Count > 0 Then
            ' The last entry of the loaded list is taken as the current price and time, so the
            ' list must end with the latest quote.
            LDou_Boerse_heute_Kurs_aktuell = LListe_Intraday_Gestern(LListe_Intraday_Gestern.Count - 1).KursClose
            LDou_Boerse_heute_Datum_aktuell = LListe_Intraday_Gestern(LListe_Intraday_Gestern.Count - 1).DATUM
        Else
            LDou_Boerse_heute_Kurs_aktuell = 0
            LDou_Boerse_heute_Datum_aktuell = 0
            Info_Zeile("ERROR", "für " + Aktie.AKTIE + " ist kein Wert vorhanden.", "", False)
        End If
        Dim Lcol_Schrift As Color
        Lcol_Schrift = FIMANFarben.Tablet_ForeColor_PlusAlternativ()
        ' The up icon and plus colour are the default. Only a lower or equal current price
        ' replaces them, so a rise keeps these values.
        Metro_Icon(LInt_Chart_Nummer).Image = My.Resources.Vista_hoch
        Dim LStr_Kurs = Zahlformat(LDou_Boerse_heute_Kurs_aktuell, ZAHLFORMAT_ART.WKN, False, False, 4)
        Dim LDou_Differenz As Double = LDou_Boerse_heute_Kurs_aktuell - LDou_Boerse_heute_Kurs_alt
        If LDou_Boerse_heute_Kurs_aktuell < LDou_Boerse_heute_Kurs_alt Then
            Lcol_Schrift = FIMANFarben.Tablet_ForeColor_MinusAlternativ()
            Metro_Icon(LInt_Chart_Nummer).Image = My.Resources.Vista_runter
        ElseIf LDou_Boerse_heute_Kurs_aktuell = LDou_Boerse_heute_Kurs_alt Then
            Metro_Icon(LInt_Chart_Nummer).Image = My.Resources.Vista_hoch_runter
        End If
        Dim LDou_Prozent As Double = 0
        ' The percentage is left at 0 when the old price is 0, to avoid dividing by zero. For
        ' example, old 50 and current 52 gives (52 - 50) / 50 * 100 = 4.
        If LDou_Boerse_heute_Kurs_alt <> 0 Then LDou_Prozent = (LDou_Boerse_heute_Kurs_aktuell - LDou_Boerse_heute_Kurs_alt) / LDou_Boerse_heute_Kurs_alt * 100
        Dim LStr_Differenz = Zahlformat(LDou_Differenz, ZAHLFORMAT_ART.WKN, False, False, 4)
        Dim LStr_Prozent = Zahlformat(LDou_Prozent, ZAHLFORMAT_ART.WKN, False, False, 4) + " %"

        'Keine Werte vorhanden???
        If LDou_Boerse_heute_Kurs_aktuell = 0 Then
            LDou_Differenz = 0
            LDou_Boerse_heute_Datum_aktuell = Aktie.DATUM.ToOADate
            LDou_Prozent = 0
            LStr_Kurs = Zahlformat(LDou_Boerse_heute_Kurs_alt, ZAHLFORMAT_ART.WKN, False, False, 4)
            LStr_Prozent = ""
            LStr_Differenz = ""
            Metro_Icon(LInt_Chart_Nummer).Image = My.Resources.Vista_hoch_runter
        End If

        ' Font sizes run from 14 for the price down to 7 for the timestamp. The title colour is
        ' fixed and does not depend on the direction of the change.
        Metro_Text_Darstellen(Metro_Titel(LInt_Chart_Nummer), Aktie.AKTIE, Color.FromArgb(182, 161, 19), 9)
        Metro_Text_Darstellen(Metro_Kurs(LInt_Chart_Nummer), LStr_Kurs, Color.Black, 14)
        Metro_Text_Darstellen(Metro_Differenz(LInt_Chart_Nummer), LStr_Differenz, Lcol_Schrift, 8)
        Metro_Text_Darstellen(Metro_Prozent(LInt_Chart_Nummer), LStr_Prozent, Lcol_Schrift, 8)
        Metro_Text_Darstellen(Metro_Datum(LInt_Chart_Nummer), Date.FromOADate(LDou_Boerse_heute_Datum_aktuell).ToShortDateString & " " & Date.FromOADate(LDou_Boerse_heute_Datum_aktuell).ToShortTimeString, Color.Black, 7)

        Metro_Fenster(LInt_Chart_Nummer).Visible = True
    End Sub

    ''' <summary>
    ''' Text, colour and an Arial font size in points are applied together, so every tile field is
    ''' styled the same way.
    ''' </summary>
    Public Sub Metro_Text_Darstellen(ByVal lbl As Label, ByVal strInhalt As String, ByVal clr As Color, ByVal intGroesse As Integer)
        lbl.Text = strInhalt
        lbl.ForeColor = clr
        If lbl.Font.Name <> "Arial" OrElse lbl.Font.Size <> intGroesse OrElse lbl.Font.Style <> FontStyle.Regular OrElse lbl.Font.Unit <> GraphicsUnit.Point Then
            Dim ft As New Font("Arial", intGroesse, FontStyle.Regular)
            lbl.Font = ft
        End If
    End Sub

    Public Sub Chart_zeichnen_ausDB(ByVal LInt_Chart_Art As Integer, ByVal LDou_AktienNr As Double, ByVal LStr_Titel As String, ByVal LInt_Chart_Nummer As Integer, ByVal LDat_Datum As DateTime, ByVal LDou_alter_Kurs As Double, Optional ByVal LDou_altes_Datum As Double = 0)
        Dim Lint_OffsetXMinute As Integer

        ' A DateTime compared with Nothing is the default date. That case falls back to today at
        ' midnight, parsed from the formatted string with the current culture.
        If LDat_Datum = Nothing Then
            LDat_Datum = Format(Now, "dd.MM.yyyy 00:00:00")
        End If
        Dim LDou_Boerse_heute_Kurs_aktuell_neu As Double
        Dim LDou_Datum_aktuell As Double
        Dim LStr_Boerse_heute_Boersenschluss As String
        Dim LInt_Frinumber As Integer
        Dim LInt_Schleife_aktuell As Integer
        Dim LInt_Schleife_alt As Integer
        Dim LInt_Boerse_1 As Integer
        Dim LInt_von As Integer
        Dim LDate_DATUM_von As DateTime = LDat_Datum
        ' The query window runs from the given start up to 23:59:00 of the same day. Quotes
        ' stamped later in that last minute fall outside it.
        Dim LDate_DATUM_bis As DateTime = Format(LDat_Datum, "dd.MM.yyyy 23:59:00")
        LStr_Boerse_heute_Boersenschluss = FIMANParameter.GStr_Boerse_heute_BoersenschlussZeit1
        LInt_Frinumber = FreeFile()
        Info_Zeile("INFO", "zeichne " + LStr_Titel, "", False)

        Dim LListe_Intraday As List(Of FIMANAktienKurs) =
            FIMANAktienKurs.Intraday_TagesKurse_Laden(ConvertToInteger(LDou_AktienNr), LDate_DATUM_von, LDate_DATUM_bis, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        ' At least two quotes are needed to draw anything. With one or none, only the error line
        ' is logged and no labels are touched.
        If LListe_Intraday.Count > 1 Then
            Try
                LInt_von = 0
                LInt_Boerse_1 = LListe_Intraday.Count - 1
                LInt_Schleife_aktuell = LInt_von
                LInt_Schleife_alt = LInt_Boerse_1
                LDou_Datum_aktuell = LListe_Intraday(CInt((LInt_von + LInt_Boerse_1) / 2)).DATUM
                Dim LChartUntergrenze As Double = 0
                Dim LChartObergrenze As Double = 0
                Dim LInt_counter As Integer
                For LInt_counter = 0 To LListe_Intraday.Count - 1
                    ' A lower bound of 0 means "not set yet", so the first close seeds it. A close
                    ' of exactly 0 therefore resets the bound to the next value.
                    If LListe_Intraday(LInt_counter).KursCloseBereinigt < LChartUntergrenze Or LChartUntergrenze = 0 Then
                        LChartUntergrenze = LListe_Intraday(LInt_counter).KursCloseBereinigt
                    End If
                    If LListe_Intraday(LInt_counter).KursCloseBereinigt > LChartObergrenze Then
                        LChartObergrenze = LListe_Intraday(LInt_counter).KursCloseBereinigt
                    End If
                Next
                ' The bounds are widened to include the previous close, so the reference line
                ' stays inside the value range.
                If LDou_alter_Kurs < LChartUntergrenze Then LChartUntergrenze = LDou_alter_Kurs
                If LDou_alter_Kurs > LChartObergrenze Then LChartObergrenze = LDou_alter_Kurs

                Lint_OffsetXMinute = LListe_Intraday.Count / 4

                ' Art 0 draws nothing and writes no labels. Art 1 fills the mini-chart slot given
                ' by LInt_Chart_Nummer. Art 2 fills ChKurs and the selected-value labels.
                Select Case LInt_Chart_Art
                    Case 0
                    Case 1
                        MiniChart_Label(LInt_Chart_Nummer).Text = LeftS(LStr_Titel, 15)
                        Info_Zeile("INFO", "Der Chart für " + LeftS(LStr_Titel, 25) + " wird aufgebaut", "", False)

                        'alten Chart entfernen
                        MiniChart_Grafik(LInt_Chart_Nummer).Visible = False

                        Aktien_Modul.Chart_darstellen(LListe_Intraday, MiniChart_Grafik(LInt_Chart_Nummer), Aktien_Modul.ChartArt.Vortageskurs, LDou_alter_Kurs, 8, LStr_Titel, False, False, False, False, Aktien_Modul.ZeitAnzeige.Uhrzeit, 30)

                        If LListe_Intraday.Count >= 0 Then
                            MiniChart_Grafik(LInt_Chart_Nummer).Visible = True
                        Else
                            MiniChart_Grafik(LInt_Chart_Nummer).Visible = False
                        End If
                        MiniChart_Fenster(LInt_Chart_Nummer).Visible = True

                    Case 2
                        MiniChart_Label(LInt_Chart_Nummer).Text = LeftS(LStr_Titel, 15)
                        Info_Zeile("INFO", "Der Chart für " + LeftS(LStr_Titel, 25) + " wird aufgebaut", "", False)

                        ChKurs.Legends(0).Title = "Kurse in " + FIMANWaehrung.GStr_Währung_Name(Waehrung_Nr)

                        ' Both series are emptied first, so repeated calls do not append to the
                        ' previous day's points.
                        ChKurs.Series("heute").Points.Clear()
                        ChKurs.Series("gestern").Points.Clear()
                        ChKurs.Series("heute").AxisLabel = "heute"
                        ChKurs.Series("gestern").AxisLabel = "gestern"
                        ChKurs.Series("heute").ChartType = SeriesChartType.Line
                        ChKurs.Series("gestern").ChartType = SeriesChartType.Line

                        Dim LDou_alter_aktueller_Kurs As Double = 0

                        Dim LInt_Series_index As Integer
                        Dim LInt_Series_counter As Integer
                        ' Index 0 is the loader's placeholder (DATUM 0), so the day's quotes start at 1.
                        For LInt_Counter = 1 To LListe_Intraday.Count - 1
                            LInt_Series_index += 1
                            LInt_Series_counter += 1
                            ' Zero closes are left out, so missing quotes do not appear as drops
                            ' to zero.
                            If LListe_Intraday(LInt_Counter).KursCloseBereinigt <> 0 Then
                                ChKurs.Series("heute").Points.AddXY(Format(Date.FromOADate(LListe_Intraday(LInt_Counter).DATUM), "HH:mm"), LListe_Intraday(LInt_Counter).KursCloseBereinigt)
                            End If
                            ' The previous close is added at every time label of today's series,
                            ' which draws it as a flat line. With no previous close, the "gestern"
                            ' series stays empty.
                            If LDou_alter_Kurs > 0 Then
                                ChKurs.Series("gestern").Points.AddXY(Format(Date.FromOADate(LListe_Intraday(LInt_Counter).DATUM), "HH:mm"), LDou_alter_Kurs)
                            End If
                        Next

                        Try
                            If LListe_Intraday(LListe_Intraday.Count - 1).DATUM > TimeValue(FIMANParameter.GStr_Boerse_heute_BoersenschlussZeit1).ToOADate Then
                                LStr_Boerse_heute_Boersenschluss = FIMANParameter.GStr_Boerse_heute_BoersenschlussZeit2
                            Else
                                LStr_Boerse_heute_Boersenschluss = FIMANParameter.GStr_Boerse_heute_BoersenschlussZeit1
                            End If

                            Dim LMiniKursDiagramm As System.Drawing.Graphics = Me.CreateGraphics()
                            LMiniKursDiagramm.Dispose()

                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Chart_zeichnen2", ex, ex.Message, True, True, False)
                        End Try
                        ' The big chart is only shown with more than two points, which is stricter
                        ' than the two-point minimum above.
                        If LListe_Intraday.Count > 2 Then
                            ChKurs.Visible = True
                        Else
                            ChKurs.Visible = False
                        End If

                End Select
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Chard_zeichnen_ausDB", ex, ex.Message, True, True, False)
            End Try

            LDou_Boerse_heute_Kurs_aktuell_neu = LListe_Intraday(LListe_Intraday.Count - 1).KursCloseBereinigt
            Try
                ' With a last adjusted close of 0, all value labels keep whatever they showed
                ' before.
                If LDou_Boerse_heute_Kurs_aktuell_neu <> 0 Then
                    Select Case LInt_Chart_Art
                        Case 0
                        Case 1
                            MiniChart_Wert(LInt_Chart_Nummer).Text = "Kurs:" + Zahlformat(LDou_Boerse_heute_Kurs_aktuell_neu, ZAHLFORMAT_ART.WKN, False, False, 2)
                            ' Difference example: current 52 and old 50 gives 2,00 with two
                            ' decimals.
                            MiniChart_Differenz(LInt_Chart_Nummer).Text = Zahlformat(LDou_Boerse_heute_Kurs_aktuell_neu - LDou_alter_Kurs, ZAHLFORMAT_ART.WKN, False, False, 2)
                            If LDou_alter_Kurs <> 0 Then
                                MiniChart_Prozent(LInt_Chart_Nummer).Text = "(" + Zahlformat(((LDou_Boerse_heute_Kurs_aktuell_neu - LDou_alter_Kurs) * 100) / LDou_alter_Kurs, ZAHLFORMAT_ART.WKN, False, False, 2) + " % )"
                            Else
                                MiniChart_Prozent(LInt_Chart_Nummer).Text = ""
                            End If
                            MiniChart_Datum(LInt_Chart_Nummer).Text = "Datum:" + Format(Date.FromOADate(LListe_Intraday(LListe_Intraday.Count - 1).DATUM), "dd.MM.yy")
                            MiniChart_Zeit(LInt_Chart_Nummer).Text = "Uhrzeit:" + Format(Date.FromOADate(LListe_Intraday(LListe_Intraday.Count - 1).DATUM), "HH:mm")
                        Case 2
                            LblGewaehlterWertKurs.Text = Zahlformat(LDou_Boerse_heute_Kurs_aktuell_neu, ZAHLFORMAT_ART.WKN, False, False, 2)
                            LblGewaehlterWertDifferenz.Text = Zahlformat(LDou_Boerse_heute_Kurs_aktuell_neu - LDou_alter_Kurs, ZAHLFORMAT_ART.WKN, False, False, 2)
                            If LDou_alter_Kurs <> 0 Then
                                LblGewaehlterWertDifferenzProzent.Text = "(" + Zahlformat(((LDou_Boerse_heute_Kurs_aktuell_neu - LDou_alter_Kurs) * 100) / LDou_alter_Kurs, ZAHLFORMAT_ART.WKN, False, False, 2) + " % )"
                                LblGewaehlterWertAlterKurs.Text = Zahlformat(LDou_alter_Kurs, ZAHLFORMAT_ART.WKN, False, False, 2)
                            Else
                                LblGewaehlterWertDifferenzProzent.Text = ""
                                LblGewaehlterWertAlterKurs.Text = ""
                            End If
                            LblGewaehlterWertDatum.Text = Format(Date.FromOADate(LListe_Intraday(LListe_Intraday.Count - 1).DATUM), "dd.MM.yy")
                            LblGewaehlterWertUhrzeit.Text = Format(Date.FromOADate(LListe_Intraday(LListe_Intraday.Count - 1).DATUM), "HH:mm")
                    End Select
                End If
                Info_Zeile("INFO", LStr_Titel + " ist gezeichnet.", "", False)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Chart_zeichnen_ausDB2", ex, ex.Message, True, True, False)
            End Try
        Else
            Info_Zeile("ERROR", "für " + LStr_Titel + " ist kein Chart vorhanden.", "", False)
        End If
    End Sub

    ''' <summary>Queries the prices of the watch lists through Berechnung (all values, this workstation's role).</summary>
    Private Sub KurseAbfragen(LStr_INI As String, LInt_Tag_ab_heute As Integer, LBoo_Rolle_Server As Boolean, Protokoll As FIMANProtokoll, LSQLServer As SQLDatenbank, LInt_ImportFenster As ImportFenster)
        Berechnung(1, GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION, LSQLServer)
    End Sub

    ''' <summary>Reads the previous prices of the favourites when LBoo_Vorkurse is set.</summary>
    Private Sub auflisten_Favoriten(LBoo_Vorkurse As Boolean, LBoo_nur_Anzeige As Boolean)
        If LBoo_Vorkurse Then Favoriten_ALT_Kurse_lesen()
    End Sub

    ''' <summary>Reads the previous prices of the new values when LBoo_Vorkurse is set.</summary>
    Private Sub auflisten_NeueWerte(LBoo_Vorkurse As Boolean, LBoo_nur_Anzeige As Boolean)
        If LBoo_Vorkurse Then NeueWerte_ALT_Kurse_lesen()
    End Sub

    Public Sub NeueWerte_ALT_Kurse_lesen()
        Info_Zeile("INFO", "Vorkurse auslesen ...", "", False)
        OKON()

        Dim Aktie_Intraday As FIMANAktienName
        If FIMANParameter.GKla_IntradayKurse_NeueWerte_Inhalt.Count > 0 Then
            For Each Aktie_Intraday In FIMANParameter.GKla_IntradayKurse_NeueWerte_Inhalt
                If Aktie_Intraday IsNot Nothing Then
                    'Vorkurs aus DB abrufen
                    If Trim(Aktie_Intraday.AKTIE) <> "" Then
                        Dim LDou_Datum_gestern As Double = 0
                        Dim LDou_gestern As Double = 0

                        Dim LTmp_Aktie As New FIMANAktienName
                        LTmp_Aktie.AKTIE = Aktie_Intraday.AKTIE
                        LTmp_Aktie.WKN = Aktie_Intraday.WKN
                        LTmp_Aktie.ISIN = Aktie_Intraday.ISIN
                        LTmp_Aktie.TICKER = Aktie_Intraday.TICKER
                        LTmp_Aktie.WAEHRUNG = Aktie_Intraday.WAEHRUNG

                        Info_Zeile("INFO", "Vorkurse auslesen: " + LTmp_Aktie.AKTIE, "", False)
                        Dim LTmp_Kurse As New FIMANAktienKurs
                        Wait(1)
                        If LTmp_Kurse.ReadIsinWknKuerzelDatum(LTmp_Aktie.ISIN, LTmp_Aktie.WKN, LTmp_Aktie.TICKER, LTmp_Aktie.WAEHRUNG, Now, 1, FIMANDatenbank.GSQLServer, LTmp_Aktie.SPLITTINGFAKTOR, LTmp_Aktie.AKTIENART, FIMANMandant.GMandant) Then
                            LDou_Datum_gestern = LTmp_Kurse.DATUM
                            ' Securities of type 8 take the stored close unchanged, with no split
                            ' adjustment.
                            If Aktie_Intraday.AKTIENART = 8 Then
                                LDou_gestern = LTmp_Kurse.KursClose
                            ElseIf Aktie_Intraday.SPLITTINGFAKTOR > 0 Then
                                ' The stored close is rescaled to the security's current split
                                ' factor. For example, a stored close of 100 with stored factor 1
                                ' and a current factor of 2 gives 100 * 1 / 2 = 50. When the
                                ' security's factor is 0 or negative, only the stored factor is
                                ' applied, so there is never a division by zero.
                                LDou_gestern = LTmp_Kurse.KursClose * LTmp_Kurse.SPLITTINGFAKTOR / Aktie_Intraday.SPLITTINGFAKTOR
                            Else
                                LDou_gestern = LTmp_Kurse.KursClose * LTmp_Kurse.SPLITTINGFAKTOR
                            End If
                        Else
                            ' When no stored quote is found, KURS_ALT becomes 0 and DATUM_ALT
                            ' becomes the OLE Automation zero date of 30.12.1899. A zero old price
                            ' later blanks the percentage in the tiles and mini-charts.
                            LDou_Datum_gestern = 0
                            LDou_gestern = 0
                        End If

                        ' The result is written back into the shared NeueWerte entry itself. The
                        ' tiles and charts read KURS_ALT from these entries, so this must run
                        ' before they are drawn.
                        Aktie_Intraday.KURS_ALT = LDou_gestern
                        Aktie_Intraday.DATUM_ALT = Date.FromOADate(LDou_Datum_gestern)
                    End If
                End If
            Next
        End If
        OKOFF()
    End Sub

    Public Sub Favoriten_ALT_Kurse_lesen()
        Dim LInt_Zeile As Integer
        Dim LInt_Typ As Integer
        Info_Zeile("INFO", "Vorkurse auslesen ...", "", False)
        OKON()
        ' Every favourites type from 0 to 5 except 2 gets its previous close refreshed. Type 2
        ' keeps whatever KURS_ALT it already holds.
        For LInt_Typ = 0 To 5
            If LInt_Typ <> 2 Then
                ' Favourites rows are 1-based, running from 1 to the count stored for the type.
                For LInt_Zeile = 1 To FIMANParameter.GInt_IntradayKurse_Favoriten_Anzahl(LInt_Typ)
                    If FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ) IsNot Nothing Then
                        'Vorkurs aus DB abrufen
                        If Trim(FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).AKTIE) <> "" Then
                            Dim LDou_Datum_gestern As Double = 0
                            Dim LDou_gestern As Double = 0

                            Dim LTmp_Aktie As New FIMANAktienName
                            LTmp_Aktie.AKTIE = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).AKTIE
                            LTmp_Aktie.WKN = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).WKN
                            LTmp_Aktie.ISIN = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).ISIN
                            LTmp_Aktie.TICKER = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).TICKER
                            LTmp_Aktie.WAEHRUNG = FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).WAEHRUNG

                            Info_Zeile("INFO", "Vorkurse auslesen: " + LTmp_Aktie.AKTIE, "", False)
                            Dim LTmp_Kurse As New FIMANAktienKurs
                            Wait(1)

                            If LTmp_Kurse.ReadIsinWknKuerzelDatum(LTmp_Aktie.ISIN, LTmp_Aktie.WKN, LTmp_Aktie.TICKER, LTmp_Aktie.WAEHRUNG, Now, 1, FIMANDatenbank.GSQLServer, LTmp_Aktie.SPLITTINGFAKTOR, LTmp_Aktie.AKTIENART, FIMANMandant.GMandant) Then
                                LDou_Datum_gestern = LTmp_Kurse.DATUM
                                If FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).AKTIENART = 8 Then
                                    LDou_gestern = LTmp_Kurse.KursClose
                                ElseIf FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).SPLITTINGFAKTOR > 0 Then
                                    LDou_gestern = LTmp_Kurse.KursClose * LTmp_Kurse.SPLITTINGFAKTOR / FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).SPLITTINGFAKTOR
                                Else
                                    LDou_gestern = LTmp_Kurse.KursClose * LTmp_Kurse.SPLITTINGFAKTOR
                                End If
                            Else
                                LDou_Datum_gestern = 0
                                LDou_gestern = 0
                            End If

                            ' The result is written into the shared favourites table in place.
                            ' MiniCharts_zeichnen and anzeigen_Einzelwerte read KURS_ALT from the
                            ' same cells.
                            FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).KURS_ALT = LDou_gestern
                            FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt(LInt_Zeile, LInt_Typ).DATUM_ALT = Date.FromOADate(LDou_Datum_gestern)
                        End If
                    End If
                Next
            End If
        Next
        OKOFF()
    End Sub
End Class
End Namespace
