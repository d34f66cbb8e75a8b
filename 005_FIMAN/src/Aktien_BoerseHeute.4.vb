''' <summary>
''' The event handlers of the "Börse heute" screen: ribbon and buttons lead to the routines of
''' Intraday_Ribbon_Auswertung, the panels of the screen are moved by their title and folded by
''' their title button, and the news lists open the news as in the price administration.
''' </summary>
Partial Public Class Aktien_BoerseHeute
    Inherits System.Windows.Forms.Form

#Region "Ribbon und Knöpfe"
    Private Sub RbModul_Click(sender As Object, e As EventArgs) Handles RbModul.Click, btnEnde.Click
        Modul_beenden()
    End Sub

    Private Sub RbRefresh_Click(sender As Object, e As EventArgs) Handles RbRefresh.Click, btnAktualisieren.Click
        DtpKursaktualisierung.Value = Now
        Aktualisieren()
    End Sub

    Private Sub RbKurslisteBearbeiten_Click(sender As Object, e As EventArgs) Handles RbKurslisteBearbeiten.Click
        Liste_bearbeiten()
    End Sub

    Private Sub RbInfos_Click(sender As Object, e As EventArgs) Handles RbInfos.Click
        InfosAnzeigen()
    End Sub

    Private Sub RbAnbieter_Click(sender As Object, e As EventArgs) Handles RbAnbieter.Click
        Anbieter_aufrufen()
    End Sub

    Private Sub RbSortieren_Click(sender As Object, e As EventArgs) Handles RbSortieren.Click
        ChartsSortieren()
    End Sub

    Private Sub RbSettings_Click(sender As Object, e As EventArgs) Handles RbSettings.Click, btnEinstellungen.Click
        Einstellungen_aufrufen()
    End Sub

    Private Sub RbAssistent_Click(sender As Object, e As EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent()
    End Sub

    ''' <summary>
    ''' Draws the mini charts of the day before (gestern) or two days before (vorgestern).
    ''' </summary>
    Private Sub RbChartsGestern_Click(sender As Object, e As EventArgs) Handles RbChartsGestern.Click
        MDat_Datum_Abfrage = Today.AddDays(-1)
        MiniCharts_anlegen()
        MiniCharts_zeichnen(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), MDat_Datum_Abfrage, 1)
    End Sub

    Private Sub RbChartsVorgestern_Click(sender As Object, e As EventArgs) Handles RbChartsVorgestern.Click
        MDat_Datum_Abfrage = Today.AddDays(-2)
        MiniCharts_anlegen()
        MiniCharts_zeichnen(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), MDat_Datum_Abfrage, 2)
    End Sub

    ''' <summary>
    ''' Creates the mini-chart slots 1 to 20 that MiniCharts_zeichnen and Chart_zeichnen_ausDB fill,
    ''' once: a hidden panel each, four to a row on PanBoerseHeute, with the title, the chart (areas,
    ''' placed as in the price administration's chart, and series as Chart_darstellen names them)
    ''' and the labels of price, difference, percent, date and time.
    ''' </summary>
    Private Sub MiniCharts_anlegen()
        If MiniChart_Fenster IsNot Nothing Then Exit Sub
        MInt_MiniChart_Standard_Width = 240
        ReDim MiniChart_Fenster(20), MiniChart_Label(20), MiniChart_Grafik(20), MiniChart_Wert(20), MiniChart_Differenz(20),
              MiniChart_Prozent(20), MiniChart_Datum(20), MiniChart_Zeit(20)
        For LInt_Nr As Integer = 1 To 20
            MiniChart_Fenster(LInt_Nr) = New Panel With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle,
                .Size = New Size(MInt_MiniChart_Standard_Width, MiniChart_Standard_Height),
                .Location = New Point(10 + ((LInt_Nr - 1) Mod 4) * (MInt_MiniChart_Standard_Width + 10), 10 + ((LInt_Nr - 1) \ 4) * (MiniChart_Standard_Height + 10))}
            MiniChart_Grafik(LInt_Nr) = New DataVisualization.Charting.Chart With {.Dock = DockStyle.Fill}
            For Each LStr_Bereich In {"Kurs", "Umsatz"}
                With MiniChart_Grafik(LInt_Nr).ChartAreas.Add(LStr_Bereich).Position
                    .X = 1 : .Width = 92 : .Y = If(LStr_Bereich = "Kurs", 10, 71) : .Height = If(LStr_Bereich = "Kurs", 62, 25)
                End With
            Next
            For Each LStr_Reihe In {"Kurs", "30Tage", "Umsatz"}
                MiniChart_Grafik(LInt_Nr).Series.Add(LStr_Reihe).ChartArea = If(LStr_Reihe = "Umsatz", "Umsatz", "Kurs")
            Next
            MiniChart_Fenster(LInt_Nr).Controls.Add(MiniChart_Grafik(LInt_Nr))
            For Each LLbl_Feld In {MiniChart_Zeit, MiniChart_Datum, MiniChart_Prozent, MiniChart_Differenz, MiniChart_Wert, MiniChart_Label}
                LLbl_Feld(LInt_Nr) = New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 18}
                MiniChart_Fenster(LInt_Nr).Controls.Add(LLbl_Feld(LInt_Nr))
            Next
            PanBoerseHeute.Controls.Add(MiniChart_Fenster(LInt_Nr))
            MiniChart_Fenster(LInt_Nr).BringToFront()
        Next
    End Sub

    ''' <summary>
    ''' Stops a running download; the download loops read the flag.
    ''' </summary>
    Private Sub BtnAbbrechen_Click(sender As Object, e As EventArgs) Handles BtnAbbrechen.Click
        GBoo_Berechnungs_Abbruch = True
    End Sub

    Private Sub btnKursverwaltung_Click(sender As Object, e As EventArgs) Handles btnKursverwaltung.Click
        KI.Chat_Eingabe("kursverwaltung")
    End Sub

    ''' <summary>
    ''' Every minute the prices are brought up to date; a refresh still running is not started twice
    ''' (Berechnung checks that).
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Aktualisieren()
    End Sub
#End Region

#Region "Fenster im Formular"
    ''' <summary>
    ''' A click brings the clicked panel in front of the others.
    ''' </summary>
    Private Sub Fenster_Click(sender As Object, e As EventArgs) Handles FensterAusgabe13.Click, FensterAusgabeAktie.Click, FensterAusgabeKategorien.Click,
                                                                        FensterAusgabe_Einstellungen0.Click, News_Fenster.Click
        CType(sender, Control).BringToFront()
    End Sub

    ''' <summary>
    ''' Pressing the left mouse button on a panel or its title moves the window, as a drag on its
    ''' title bar does (ReleaseCapture and WM_NCLBUTTONDOWN with HTCAPTION).
    ''' </summary>
    Private Sub Fenster_MouseDown(sender As Object, e As MouseEventArgs) Handles FensterAusgabe13.MouseDown, FensterAusgabeAktie.MouseDown,
                                                                                 FensterAusgabe_Einstellungen0.MouseDown, FensterAusgabe_NachrichtenTitel0.MouseDown,
                                                                                 Label17.MouseDown, Label41.MouseDown, News_Fenster.MouseMove
        If e.Button = MouseButtons.Left Then
            Try
                ReleaseCapture()
                SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_BoerseHeute:Fenster_MouseDown", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The title button folds its panel to the height of the button, and a second press opens it
    ''' again to the height kept before.
    ''' </summary>
    Private Sub FensterAusgabe_Button13_Click(sender As Object, e As EventArgs) Handles FensterAusgabe_Button13.Click
        MDou_FensterAusgabe13_Hoehe = Fenster_falten(FensterAusgabe13, FensterAusgabe_Button13, MDou_FensterAusgabe13_Hoehe)
    End Sub

    Private Sub FensterAusgabe_Button_Aktie_Click(sender As Object, e As EventArgs) Handles FensterAusgabe_Button_Aktie.Click
        MDou_FensterAusgabe14_Hoehe = Fenster_falten(FensterAusgabeAktie, FensterAusgabe_Button_Aktie, MDou_FensterAusgabe14_Hoehe)
    End Sub

    Private Function Fenster_falten(Fenster As Panel, Knopf As Button, LDou_Hoehe As Double) As Double
        If Fenster.Height > Knopf.Bottom Then
            LDou_Hoehe = Fenster.Height
            Fenster.Height = Knopf.Bottom
        ElseIf LDou_Hoehe > 0 Then
            Fenster.Height = CInt(LDou_Hoehe)
        End If
        Return LDou_Hoehe
    End Function

    ''' <summary>
    ''' The settings panel is closed with its button.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FensterAusgabe_Einstellungen0.Visible = False
    End Sub
#End Region

#Region "Nachrichten"
    ''' <summary>
    ''' Opens the picked news in its own window and marks it read.
    ''' </summary>
    Private Sub LvNews_Click(sender As Object, e As EventArgs) Handles LvNews.Click, LvNewsAktie.DoubleClick
        Dim LvListe As ListView = CType(sender, ListView)
        If LvListe.SelectedItems.Count > 0 Then
            If AktienNews_Auswahl(1, "", Get_Tag(LvListe), GSQLServer) Then
                NewsFenster_anzeigen(GT_AktienNews_Daten)
                News_gelesen_markieren(LvListe)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single click on a news of the share only picks it, so btnInternet can open its link.
    ''' </summary>
    Private Sub LvNewsAktie_Click(sender As Object, e As EventArgs) Handles LvNewsAktie.Click
        If LvNewsAktie.SelectedItems.Count > 0 Then AktienNews_Auswahl(1, "", Get_Tag(LvNewsAktie), GSQLServer)
    End Sub

    Private Sub btnInternet_Click(sender As Object, e As EventArgs) Handles btnInternet.Click
        If LvNews.SelectedItems.Count > 0 Then
            If AktienNews_Auswahl(1, "", Get_Tag(LvNews), GSQLServer) Then Internet_aufrufen(GT_AktienNews_Daten.Link)
        End If
    End Sub

    ''' <summary>
    ''' Shows all news in the news administration.
    ''' </summary>
    Private Sub btnKomplettansicht_Click(sender As Object, e As EventArgs) Handles btnKomplettansicht.Click
        News_verwalten_aufrufen()
    End Sub

    ''' <summary>
    ''' Lists the news again (from today on).
    ''' </summary>
    Private Sub News_Button_Click(sender As Object, e As EventArgs) Handles News_Button.Click
        News_auflisten(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), False, 0, GSQLServer)
    End Sub
#End Region

End Class
