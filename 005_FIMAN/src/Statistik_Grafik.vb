Imports System.Data.Sql
Imports System.Windows.Forms.DataVisualization.Charting
Imports FIMANFassade.ZAHLUNG_VERFAHREN
Imports FIMANHelper
Imports FIMANKonstante.FIBU_BELEG
Imports FIMANKonstante.KONTEN_PLAN


Public Class Statistik_Grafik

    ''' <summary>
    ''' One tab page per form instance is registered at Load and removed again in FormClosing.
    ''' </summary>
    Dim tp As TabPage = New TabPage(My.Resources.SpracheRessource.strStatistik)

    Dim pForm As Hauptmenue_MDIForm

    Private Sub Statistik_Grafik_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        Call Statistik_Grafik_SetMode()
        Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strStatistik, Modul.Statistik, True, pForm, tp)

    End Sub

    Sub Statistik_Grafik_SetMode()

        ' Buttons Hauptmenue (Oben)
        '--------------------------------------------------------------------------------------------------------------------
        Dim LFIMANAnsicht As New FIMANAnsicht
        LFIMANAnsicht.Titel = My.Resources.SpracheRessource.strStatistik

        LFIMANAnsicht.TabStart = True        ' Tab im MDI aktivieren
        LFIMANAnsicht.GroupModul = True      ' Linke Maustasten Modul-Buttons aktivieren
        LFIMANAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LFIMANAnsicht.GroupAktion1 = True    ' Bereich 2 im Slide aktiv
        LFIMANAnsicht.GroupAktionen = True   ' Bereich 2 im slide anzeigen
        LFIMANAnsicht.TextAktion1 = My.Resources.SpracheRessource.strInfo
        '--------------------------------------------------------------------------------------------------------------------

        Hauptmenue_MDIForm.SetMode(LFIMANAnsicht)

    End Sub

    Private Sub Statistik_Grafik_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Call Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)

    End Sub


    Public Sub FarbenFestlegen()

        ' Flackern verhindern
        DoubleBuffered = True

        Call HintergrundAnpassungForm(Me, FormArt.Tablet)
        Call SchriftanpassungenAlle(Me, FormArt.Tablet)

        Call TitelAnpassung(lblTitel, FormArt.Tablet)

        Call ButtonAnpassung(BtnMonatsstatistik, FormArt.Tablet, False)
        Call ButtonAnpassung(BtnJahresstatistik, FormArt.Tablet, False)
        Call ListViewAnpassung(LvKontoliste, False, FormArt.Tablet, False, False, FormName.Keine)
        Call ChartsAnpassung(ChChart, FormArt.Tablet, False)

        Call Tablet_Textbox_Suchfeld(SuchenTextBox)
        Call ButtonAnpassung(btnSuchenLoeschen, FormArt.Tablet, True)

    End Sub

    Private Sub Statistik_Grafik_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Load runs before the first Activated, which passes pForm and tp on to the main menu.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        OKON()

        Info_Zeile("DEBUG", "--- Statistik wurde aufgerufen ---", "", False)

        ' The window title carries the booking year whose data is shown.
        Text = "Statistik " & GStr_BuchungsJahr

        Call Suchen_ausfuehren("")

        ' Wert Fortschrittsbalken reset
        Call FortschrittsAnzeigeOff()

        Call OKOFF()
    End Sub


#Region "Suchen ausführen"
    Sub Suchen_ausfuehren(LStr_Suchbegriff As String)

        LvKontoliste.Items.Clear()
        ' The chart of accounts is reloaded for the booking year on every search, including Enter
        ' and clearing the search.
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)

        If Not IsNothing(KontoDB) Then

            Dim x As Int32

            ' Progress moves through the ten classes: y = 0 gives 0, y = 4 gives CInt(44.4) = 44,
            ' and y = 9 gives 100.
            For y As Int32 = 0 To 9
                ' Wert Fortschrittsbalken erhöhen
                Call FortschrittsAnzeige(0 + CInt(100 * y / 9))

                ' KontoDB is indexed as (row, class). Rows 0 to 330 of each class are scanned, and
                ' an empty entry only writes a warning.
                For x = 0 To 330

                    If Not IsNothing(KontoDB(x, y)) Then

                        If KontoDB(x, y).Konto_belegt = 1 Then
                            ' IndexOf is case-sensitive and matches anywhere in the name or the
                            ' short code. An empty search term lists every occupied account.
                            If KontoDB(x, y).Namen1.IndexOf(LStr_Suchbegriff) >= 0 Or KontoDB(x, y).Kurzzeichen.IndexOf(LStr_Suchbegriff) >= 0 Or LStr_Suchbegriff = "" Then
                                Dim LvListe As New ListViewItem(KontoDB(x, y).Nummer)
                                LvListe.SubItems.Add(KontoDB(x, y).Kurzzeichen)
                                ' Kombo1_Click reads this Tag back as the account to chart, so it
                                ' must stay the account number.
                                LvListe.Tag = KontoDB(x, y).Nummer
                                LvListe.ToolTipText = KontoDB(x, y).Nummer
                                LvKontoliste.Items.Add(LvListe)
                            Else
                                ' nichts passiert
                            End If
                        End If

                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & x.ToString & " / Klasse:" & y.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If

                Next

            Next

        Else
            ' nichts eingetragen
        End If

        ' When the current global selection is an account (Grafik of a Kontoauszug), it is picked as a
        ' list click picks it, and its year chart is drawn.
        If GEnu_KontoArt = KontoArt.AnzeigeGrafik Then
            Konto_waehlen(GStr_Konto)
            Befehl5_Click(BtnJahresstatistik, EventArgs.Empty)
        End If

    End Sub
#End Region


    Sub Hilfe_Assistent()


        Dim LForm_Assi As New AssistentAllgemein
        Dim LStr_Bezeichnung As String = "Statistik"
        LForm_Assi.ModulName = "Assistent für '" & LStr_Bezeichnung & "'"
        LForm_Assi.ModulVerwendung = "'" & LStr_Bezeichnung & "' verwenden"
        LForm_Assi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Bezeichnung & "'"

        ' Ablauf
        LForm_Assi.Info = "Für die verschiednen Erfolgs- und Bestandskonten, können hier monatliche und jährliche Grafiken erstellt werden."

        ' Formular anzeigen
        LForm_Assi.OfflineHilfe = "OFFLINE_HILFE_Statistik"
        LForm_Assi.Show()

        Vordergrund(LForm_Assi, VordergrundArt.BringToFront)

    End Sub

    Public Sub Modul_beenden()

        ' Closing is refused while a chart calculation is running.
        If MBoo_Berechnung_laeuft = False Then
            Close()
        Else
            Agenten_Speak("Statistik", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub

    Dim MInt_Ok As Int32
    Dim MInt_Tag, MInt_Monat As Int32
    Dim MInt_Tag_Grafik As Int32
    Dim MDou_Max As Double   ' Größter Kontowert in MDou_Max aufnehmen
    Dim MStr_Grafik_Konto As String

    Dim MInt_Fenster_Einzel_Breite As Int32
    Dim MInt_Fenster_Gesamt_Breite As Int32
    Dim MInt_Grafik_Nummer As Int32

    Dim MInt_KontenZeile As Int32
    Dim MInt_KontenKlasse As Int32


    ' Konto Info aufrufen/prüfen
    Public Sub Konten_Info_anzeigen()

        MInt_Ok = 0

        ' Only the first 15 characters of the selected text are checked. Kontopruefen is followed
        ' directly by reads of GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse, so nothing may
        ' be called in between.
        If Kontopruefen(GStr_BuchungsJahr, LeftS(If(LvKontoliste.FocusedItem Is Nothing, "", LvKontoliste.FocusedItem.Text), 15)) = False Then
            Bezeichnung15.Text = "Dieses Konto gibt es nicht !"
        Else
            MInt_KontenZeile = GInt_Konto_Suche_Zeile
            MInt_KontenKlasse = GInt_Konto_Suche_Klasse
            GInt_Klasse2 = GInt_Konto_Suche_Klasse

            Bezeichnung15.Text = ""
            MInt_Ok = 1
        End If

        If MInt_Ok = 1 Then

            Konten_Info.KontenZeile = MInt_KontenZeile
            Konten_Info.KontenKlasse = MInt_KontenKlasse
            Konten_Info.Show()

            Vordergrund(Konten_Info, VordergrundArt.BringToFront)

        End If

    End Sub


#Region "Konto Info"
    ' Grafik Info
    Private Sub Grafik_Info()

        ' Summen S/H
        If Kontopruefen(GStr_BuchungsJahr, MStr_Grafik_Konto) = True Then

            Try
                ' The row and class come from the Kontopruefen call just above.
                bezeichnung7.Text = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1

                ' If the sums cannot be determined, the debit and credit labels are cleared.
                If SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse) = True Then
                    bezeichnung10.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL, ZAHLFORMAT_ART.Standard, True, False, 2)
                    bezeichnung11.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.Standard, True, False, 2)
                Else
                    bezeichnung10.Text = ""
                    bezeichnung11.Text = ""
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "grafik_info", ex, ex.Message, True, True, False)
            End Try

        End If
    End Sub
#End Region

    Private Sub Befehl4_Click(sender As Object, e As EventArgs) Handles BtnMonatsstatistik.Click

        MInt_Grafik_Nummer = 1
        ' The account is cut to 15 characters, the same width used in Konten_Info_anzeigen.
        MStr_Grafik_Konto = Trim(LeftS(MStr_Grafik_Konto, 15))

        If Kontopruefen(GStr_BuchungsJahr, MStr_Grafik_Konto) = True Then
            Call Grafik_Monat()
        End If

    End Sub


    Private Sub Befehl5_Click(sender As Object, e As EventArgs) Handles BtnJahresstatistik.Click

        MInt_Grafik_Nummer = 2
        MStr_Grafik_Konto = Trim(LeftS(MStr_Grafik_Konto, 15))

        If Kontopruefen(GStr_BuchungsJahr, MStr_Grafik_Konto) = True Then
            Call Grafik_Jahr()
        End If

    End Sub

    Dim MInt_Mitte_y As Int32
    Dim MInt_Mitte_x As Int32
    Dim MDou_Summe As Double
    Dim proz_alt As Double
    Dim agg As Double
    Dim MDou_Prozent1 As Double
    Dim MDou_Prozent2 As Double
    Dim X1 As Int32

    Private Sub Grafik_Jahr()
        Dim LStr_Jahr As String
        Dim a, b As Int32
        Dim LInt_Monat_Bis As Int32     ' Hierdrin wird die höchste Monatsnummer gespeichert, die aktuell ist.

        Dim LInt_Erster As DateTime
        Dim LInt_Letzter As DateTime

        Dim LInt_Monat_Von As Int32
        Dim aa As Double
        Dim LInt_Aa As Int32

        ' Modul_beenden refuses to close while this flag is set. It is cleared at the end of the
        ' routine.
        MBoo_Berechnung_laeuft = True
        OKON()

        If Kontopruefen(GStr_BuchungsJahr, MStr_Grafik_Konto) = False Then
            Info_Zeile("ERROR", "Dieses Konto gibt es nicht: " & MStr_Grafik_Konto, "", False)
        Else
            MInt_KontenZeile = GInt_Konto_Suche_Zeile
            MInt_KontenKlasse = GInt_Konto_Suche_Klasse

            LInt_Monat_Von = 1
            LInt_Monat_Bis = 12

            ' The day.month.year string is parsed with the current culture. The range runs from
            ' the first day of month 1 to the last day of month 12 of the booking year.
            LInt_Erster = Date.Parse("01." & Helper.Trim(LInt_Monat_Von.ToString) & "." & GStr_BuchungsJahr)
            LInt_Letzter = Date.Parse(Helper.Trim(GIntF_MonatsLaenge(LInt_Monat_Bis).ToString) & "." & Helper.Trim(LInt_Monat_Bis.ToString) & "." & GStr_BuchungsJahr)

            ' The loops below work on GT_Tageswerte, so this call must come before them.
            Dim LBT_Jahreswerte As TYPE_DEF_TAGESWERTE = Kontolesen(GStr_BuchungsJahr, False, MStr_Grafik_Konto, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse, LInt_Erster, LInt_Letzter, True, True, GSQLServer, "", "")

            ' Maximum der Monatswerte berechnen
            ' -------------------------------------------------------------------------------------
            MDou_Max = 0
            MDou_Summe = 0
            ' First pass over indices 0 to 372. It stores the running balance (SOLL minus HABEN)
            ' in SUMME and keeps in MDou_Max the largest absolute debit, credit or balance. For
            ' example, day 1 with SOLL 100 and day 2 with HABEN 250 give SUMME 100, then -150, and
            ' MDou_Max 250.
            For a = 0 To 372

                MDou_Summe = MDou_Summe + GT_Tageswerte(a).SOLL - GT_Tageswerte(a).HABEN
                GT_Tageswerte(a).SUMME = MDou_Summe

                If Math.Abs(GT_Tageswerte(a).SOLL) > MDou_Max Then MDou_Max = Math.Abs(GT_Tageswerte(a).SOLL)
                If Math.Abs(GT_Tageswerte(a).HABEN) > MDou_Max Then MDou_Max = Math.Abs(GT_Tageswerte(a).HABEN)
                If MDou_Max < Math.Abs(MDou_Summe) Then MDou_Max = Math.Abs(MDou_Summe)

            Next
            ' -------------------------------------------------------------------------------------

            If MDou_Max > 0 Then
                ' Index a is the slot (month-1)*31+day of Kontolesen, so index 1 is 1 January and
                ' index 32 is 1 February; its label is that day and month.
                aa = DateValue("01.01." & GStr_BuchungsJahr).ToOADate


                '-------------------------------------------------------------------------------------------------------------
                ' Wenn 0 Werte vorhanden dann NIX anzeigen
                '-------------------------------------------------------------------------------------------------------------


                Info_Zeile("INFO", "Die Grafik wird aufgebaut", "", False)
                ChChart.Visible = True
                'Chart in Form eintragen
                ChChart.Series("Summe").Points.Clear()

                ' Trägt den Text in der Legende ein
                ChChart.Legends(0).Title = "Jahres-Statistik"

                ' Liniengrafik aufbauen
                ChChart.Series("Summe").ChartType = SeriesChartType.Line

                MDou_Summe = 0
                LInt_Aa = 0

                'geht quasi jeden Tag durch Gibt es gleich Werte dürfte es zu Problemen kommen
                For a = 1 To 372
                    ' The plotted value is SUMME from the first pass, which already includes index
                    ' 0. MDou_Summe is only recomputed here.
                    MDou_Summe = MDou_Summe + GT_Tageswerte(a).SOLL - GT_Tageswerte(a).HABEN
                    If MDou_Max <> 0 Then
                        MDou_Prozent1 = MInt_Mitte_y * -agg / MDou_Max
                        MDou_Prozent2 = MInt_Mitte_y * -GT_Tageswerte(a).SUMME / MDou_Max
                    End If
                    agg = GT_Tageswerte(a).SUMME

                    ' The x value is a formatted date string, so the axis shows dd.MM.yyyy labels
                    ' and points follow loop order.
                    ChChart.Series("Summe").Points.AddXY(Format((a - 1) Mod 31 + 1, "00") & "." & Format((a - 1) \ 31 + 1, "00") & "." & Format(Date.FromOADate(aa), "yyyy"), GT_Tageswerte(a).SUMME)
                    LInt_Aa = LInt_Aa + 1
                Next
            Else
                Info_Zeile("WARNING", "Es wurden keine Werte in der Datenbank gefunden.", "", False)
                'Chart in Form leeren
                ChChart.Visible = False
            End If
        End If

        MBoo_Berechnung_laeuft = False
        OKOFF()

    End Sub

    ' Grafik Monat
    Private Sub Grafik_Monat()
        Dim LStr_Jahr As String
        Dim a, b As Int32
        Dim LInt_Monat_Bis As Int32     ' Hierdrin wird die höchste Monatsnummer gespeichert, die aktuell ist.

        Dim LInt_Erster As DateTime
        Dim LInt_Letzter As DateTime

        Dim LInt_Monat_Von As Int32

        MBoo_Berechnung_laeuft = True
        OKON()

        If Kontopruefen(GStr_BuchungsJahr, MStr_Grafik_Konto) = False Then
            Info_Zeile("ERROR", "Dieses Konto gibt es nicht: " & MStr_Grafik_Konto, "", False)
        Else
            MInt_KontenZeile = GInt_Konto_Suche_Zeile
            MInt_KontenKlasse = GInt_Konto_Suche_Klasse

            LInt_Monat_Von = 1
            LInt_Monat_Bis = 12

            LInt_Erster = Date.Parse("01." & Helper.Trim(LInt_Monat_Von.ToString) & "." & GStr_BuchungsJahr)
            LInt_Letzter = Date.Parse(Helper.Trim(GIntF_MonatsLaenge(LInt_Monat_Bis).ToString) & "." & Helper.Trim(LInt_Monat_Bis.ToString) & "." & GStr_BuchungsJahr)

            ' The loops below work on GT_MonatssummenListe, so this call must come before them.
            Dim LBT_Jahreswerte As TYPE_DEF_TAGESWERTE = Kontolesen(GStr_BuchungsJahr, False, MStr_Grafik_Konto, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse, LInt_Erster, LInt_Letzter, True, False, GSQLServer, "", "")


            ' Maximum der Monatswerte berechnen
            ' -------------------------------------------------------------------------------------
            MDou_Max = 0

            MDou_Summe = 0
            ' Only months 1 to 12 are read. The chart is shown only if some month has a nonzero
            ' SaldoSoll or SaldoHaben.
            For a = 1 To 12

                MDou_Summe = MDou_Summe + GT_MonatssummenListe(a).SummeSoll - GT_MonatssummenListe(a).SummeHaben

                If Math.Abs(GT_MonatssummenListe(a).SaldoSoll) > MDou_Max Then MDou_Max = Math.Abs(GT_MonatssummenListe(a).SaldoSoll)
                If Math.Abs(GT_MonatssummenListe(a).SaldoHaben) > MDou_Max Then MDou_Max = Math.Abs(GT_MonatssummenListe(a).SaldoHaben)

            Next
            ' -------------------------------------------------------------------------------------

            If MDou_Max > 0 Then
                Info_Zeile("INFO", "Die Grafik wird aufgebaut", "", False)
                ChChart.Visible = True
                'Chart in Form eintragen
                ChChart.Series("Summe").Points.Clear()

                '--------------------------------------------------------------------------------------
                'Trägt den Text in der Legende ein
                ChChart.Legends(0).Title = "Monats-Statistik"
                '--------------------------------------------------------------------------------------


                ' Balkengrafik aufbauen
                ChChart.Series("Summe").ChartType = DataVisualization.Charting.SeriesChartType.Column

                MDou_Summe = 0
                Dim LInt_Aa As Int32 = 0

                For a = 0 To 11
                    ' The column value is negated, so a credit surplus plots upward: SaldoSoll 500
                    ' and SaldoHaben 200 give a column of -300.
                    MDou_Summe = -(GT_MonatssummenListe(a + 1).SaldoSoll - GT_MonatssummenListe(a + 1).SaldoHaben)
                    ChChart.Series("Summe").Points.AddXY("", MDou_Summe)
                    '' 3.11.2004 Monatsstatistik - Monate waren durchnumeriert , statt korrekt den Monatsname
                    ChChart.Series("Summe").Points(LInt_Aa).Label = GStrF_Monate(a + 1)
                    LInt_Aa = LInt_Aa + 1
                Next
            Else
                Info_Zeile("WARNING", "Es wurden keine Werte in der Datenbank gefunden.", "", False)
                'Chart in Form leeren
                ChChart.Visible = False
            End If
        End If

        MBoo_Berechnung_laeuft = False
        OKOFF()

    End Sub
    Dim MBoo_Berechnung_laeuft As Boolean = False
#Region "Listbox-Klick In Variablen wandeln + Info-Funktion starten"
    Private Sub Kombo1_Click(sender As Object, e As EventArgs) Handles LvKontoliste.Click


        Try
            ' A click with no focused item falls into the Catch, and the buttons keep their
            ' previous state.
            Konto_waehlen(LvKontoliste.FocusedItem.Tag)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Statistik_Grafik/Kombo1_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ' The account picked (by this click, or as the Kontoauszug's Grafik at load) shows its name and sums;
    ' the designer creates both chart buttons disabled, and picking an account enables them.
    Private Sub Konto_waehlen(LStr_Konto As String)
        MStr_Grafik_Konto = LStr_Konto
        Grafik_Info()
        BtnJahresstatistik.Enabled = True
        BtnMonatsstatistik.Enabled = True
    End Sub
#End Region


#Region "Offline Hilfe anzeigen"
    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einzelgrafik")
    End Sub
#End Region
    Private Sub Kombo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvKontoliste.SelectedIndexChanged

    End Sub

    Public Sub New()
        ' FarbenFestlegen restyles controls created by InitializeComponent, so it must run after
        ' it.
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        Call InitializeComponent()

        ' Alle Farben/Schriftart anpassung vornehmen
        Call FarbenFestlegen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
        SuchenTextBox.Text = ""

        ' Suche ausführen
        Call Suchen_ausfuehren("")
    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        Dim KeyCode As Int32 = Asc(e.KeyChar)

        ' Asc of the Enter character is 13, which equals Keys.Enter. The list is filtered only on
        ' Enter, not while typing.
        If KeyCode = Keys.Enter Then
            Call Suchen_ausfuehren(SuchenTextBox.Text)
        End If

        Call BingBlogger(e)
    End Sub

End Class
