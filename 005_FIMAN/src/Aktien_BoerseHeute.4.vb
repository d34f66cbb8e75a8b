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
        MiniCharts_zeichnen(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), MDat_Datum_Abfrage, 1)
    End Sub

    Private Sub RbChartsVorgestern_Click(sender As Object, e As EventArgs) Handles RbChartsVorgestern.Click
        MDat_Datum_Abfrage = Today.AddDays(-2)
        MiniCharts_zeichnen(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), MDat_Datum_Abfrage, 2)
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
