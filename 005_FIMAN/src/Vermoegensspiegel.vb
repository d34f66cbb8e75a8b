#Region "Imports"
Imports FIMAN.HelperModul
Imports FIMAN.FIMANAnsicht
Imports FIMAN.FIBU_Modul
Imports FIMAN.PrintListView

#End Region
Public Class Vermoegensspiegel

    Private tp As New TabPage(My.Resources.SpracheRessource.strVermoegensspiegel) 'Tabulatorpage
    Private pForm As Hauptmenue_MDIForm

    'Summenvariablen für Auflistung
    Private MDou_Summe_aus_SummeSoll As Double
    Private MDou_Summe_aus_SummeHaben As Double
    Private MDou_Summe_aus_Soll As Double
    Private MDou_Summe_aus_Haben As Double

    Private MInt_Grafik As Integer
    Private MDou_Wert As Double

    Private PrintListView As New PrintListView

    ''' <summary>
    ''' Konto_aufrufen indexes this as (category, position), with bounds 0..250 and 0..150.
    ''' </summary>
    Private GT_SUMMENLISTE_MOG_Konten(250, 150) As TYPE_DEF_SALDEN_MONATSSUMMEN_KONTEN
    ' The category and the last position the account listing filled in GT_SUMMENLISTE_MOG_Konten.
    Private MInt_Summenliste_Kontenart As Integer
    Private MInt_Summenliste_Anzahl As Integer

    Private MInt_Update_Zaehler As Integer

    Private MBoo_Berechnung As Boolean = False
    Private MStr_Berechnungszeit As String

    ''' <summary>
    ''' This runs on every activation, so the main menu shows this module's actions and title
    ''' whenever this form comes to the front.
    ''' </summary>
    Private Sub Vermoegensspiegel_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        'Hauptmenü Modes
        Vermoegensspiegel_SetMode()
        'Hauptmenü Überschrift + Doku
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strVermoegensspiegel, Modul.VERM, True, pForm, tp)
    End Sub
    Sub Vermoegensspiegel_SetMode()
        Dim it As New FIMANAnsicht
        it.Titel = My.Resources.SpracheRessource.strVermoegensspiegel
        it.TabStart = True
        it.GroupModul = True
        it.TextExit = My.Resources.SpracheRessource.strModulBeenden
        it.GroupAktionen = True
        it.GroupAktion1 = True
        it.GroupAktion2 = True
        it.Assistent = True
        it.TextAktion1 = My.Resources.SpracheRessource.strBerechnen
        it.TextAktion2 = My.Resources.SpracheRessource.strLaden
        it.GroupAnsichtDrucken = True
        Hauptmenue_MDIForm.SetMode(it)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    '
    '   ä n d e r n   d e r   W ä h r u n g 
    '
    '------------------------------------------------------------------------------------------------------------------
    Sub Währung_ändern(LInt_Neue_Währung As Integer)

        '------------------------------
        'neue Währung setzen
        '------------------------------
        If LInt_Neue_Währung - 1 = Help.Waehrung_Nr Then
        Else
            ' The currency is not switched while a calculation runs. The argument is one above
            ' Waehrung_Nr, so 3 sets index 2. Values of 0 or less are ignored.
            If GBoo_Berechnung_läuft = False Then
                If LInt_Neue_Währung > 0 Then
                    Help.Waehrung_Nr = LInt_Neue_Währung - 1
                End If
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------
    '
    '   B e m u s t e i n   b e i m   S c h l i e s s e n 
    '
    '------------------------------------------------------------------------------------------------------------------
    Private Sub Vermoegensspiegel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Column widths are saved before the tab page is removed.
        Call SpaltenBreiten_speichern()

        TabSteuerungRemove(pForm, tp)
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    '
    '   F a r b e n   f e s t l e g e n
    '
    '------------------------------------------------------------------------------------------------------------------
    Sub FarbenFestlegen()
        ' Tabpage formatieren
        DoubleBuffered = True

        'FarbenCI - Schriftarten, Schriftfarben, ...
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.ENTRY)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.ENTRY)
        FIMANFarben.ListBoxAnpassung(LbLadenauswahl, True, FormArt.ENTRY, BorderStyle.None, FormName.Vermoegensspiegel)
        FIMANFarben.ListViewAnpassung(LvVermoegensspiegel, True, FormArt.ENTRY, False, False, FormName.Vermoegensspiegel)
        FIMANFarben.ListViewAnpassung(LvKonten, True, FormArt.ENTRY, False, False, FormName.Vermoegensspiegel)

        Call FIMANFarben.PanelAnpassung(PanLaden, FormArt.ENTRY, BorderStyle.FixedSingle)

    End Sub
    Private Sub Vermoegensspiegel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Hauptmenü
        pForm = TabSteuerung(pForm, Me, tp)

        'Bemerkungen
        OKON()

        'Info- Bemerkung
        Info_Zeile("DEBUG", "--- Vermögensspiegel wurde aufgerufen ---", "", False)

        'OK-Schalter
        OKON()

        ' The account panel stays hidden until a category is drilled into.
        PanKonten.Visible = False

        '-------------------------------------------------------------------------
        'Spaltenbreiten laden
        '--------------------------------------------------------------------------
        Call SpaltenBreiten_laden()

        'Währung einstellen
        Währung_ändern(FIMANWaehrung.GInt_Währung_Vorgabe_Rest)

        ' The timer ticks every 60 seconds, and the refresh interval is counted in ticks.
        TimerUpdate_Darstellung.Enabled = FIMANParameter.GBoo_Update_Vermoegensuebersicht

        'OK-Schalter
        OKOFF()

    End Sub
    ''' <summary>
    ''' Berechnung des Vermögendpiegel
    ''' </summary>
    Sub Vermögensspiegel_berechnen(LStr_Berechnungszeit As String)

        ' This flag makes Modul_beenden refuse to close the form. Only the end of the list
        ' overload of Vermögensspiegel_auflisten clears it, so every caller of this method must
        ' list a run afterwards, or the form can no longer be closed.
        MBoo_Berechnung = True
        'OK an
        OKON()

        Try
            Dim LInt_Kontenart_Nummer As Integer

            Dim LList_VermoegensspiegelListe As New List(Of FIMANVermoegensspiegel)

            'Kontenplan lesen
            FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

            'Speicher in Konteninhalte einfügen
            If IsNothing(FIMANKontenplan.KontoDB) Then
            Else
                'Schleife durch alle Kontenarten
                For KoOnr As Integer = 0 To FIMANKontenplan.GInt_T_KoAnz(FIMANKontenplan.GInt_Konten_Arten_Gruppe)
                    ' The loop runs to the count inclusive, so the last category shows 100. With
                    ' 20 categories, KoOnr 5 shows 25.
                    Call FortschrittsAnzeige(0 + CInt((100 * KoOnr) / FIMANKontenplan.GInt_T_KoAnz(FIMANKontenplan.GInt_Konten_Arten_Gruppe)))
                    Call Info_Zeile("INFO", "ermittle " & Konten_List_Nummer(KoOnr), "", False)

                    '----------------------------------
                    'Kontenart 
                    '----------------------------------
                    Dim LVermoegensspiegel_Kontenart As New FIMANVermoegensspiegel
                    LVermoegensspiegel_Kontenart.Art = 0
                    ' Every row of one run gets the same StandDatum string. ReadListe and the load
                    ' list find a run by that string, so it has to match exactly when a run is
                    ' reloaded.
                    LVermoegensspiegel_Kontenart.StandDatum = LStr_Berechnungszeit
                    LVermoegensspiegel_Kontenart.ZeileBilanzgliederung = KoOnr
                    LVermoegensspiegel_Kontenart.Bemerkung = ""
                    LVermoegensspiegel_Kontenart.Bezeichnung = ""
                    LVermoegensspiegel_Kontenart.Kontenart = Konten_List_Nummer(KoOnr)
                    LVermoegensspiegel_Kontenart.Konto = "" 'keine Werte bei Kontenart 
                    ' Only the currency name is stored with the row. The amounts are not converted
                    ' in this method.
                    LVermoegensspiegel_Kontenart.Waehrung = FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr)

                    Dim DouKontenart_Soll As Double = 0
                    Dim DouKontenart_Haben As Double = 0

                    'Schleife durch alle Konten
                    For I As Integer = 0 To 9
                        ' Every category pass scans the whole 10 × 331 grid. With 20 categories
                        ' the loop runs 0..20, which is 21 × 3310 = 69,510 slot checks. A warning
                        ' for an unreadable slot is repeated on each pass.
                        For J As Integer = 0 To 330

                            If Not IsNothing(FIMANKontenplan.KontoDB(J, I)) Then

                                If FIMANKontenplan.KontoDB(J, I).Konto_belegt = 1 Then

                                    ' The same GInt_Konten_Arten_Gruppe value also picks the
                                    ' category count for the outer loop. The grouping read here
                                    ' and that count must come from the same setting.
                                    If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                                        LInt_Kontenart_Nummer = FIMANKontenplan.KontoDB(J, I).Kontenart_Gliederung_einfach
                                    Else
                                        LInt_Kontenart_Nummer = FIMANKontenplan.KontoDB(J, I).Kontenart_Gliederung_komplex
                                    End If
                                    If LInt_Kontenart_Nummer = KoOnr Then
                                        ' The sums are read from T_SaldenListe_Saldo right after
                                        ' this call. Accounts for which it returns False are left
                                        ' out of the list and of the category totals.
                                        If SaldenListe_Summen_ermitteln(FIMANParameter.GStr_BuchungsJahr, J, I) Then

                                            Dim LVermoegensspiegel_Konto As New FIMANVermoegensspiegel
                                            LVermoegensspiegel_Konto.Art = 1
                                            LVermoegensspiegel_Konto.StandDatum = LStr_Berechnungszeit
                                            LVermoegensspiegel_Konto.ZeileBilanzgliederung = KoOnr
                                            LVermoegensspiegel_Konto.Bemerkung = ""
                                            LVermoegensspiegel_Konto.Bezeichnung = FIMANKontenplan.KontoDB(J, I).Namen1
                                            LVermoegensspiegel_Konto.Kontenart = Konten_List_Nummer(KoOnr)
                                            LVermoegensspiegel_Konto.Konto = FIMANKontenplan.KontoDB(J, I).Nummer.Trim
                                            LVermoegensspiegel_Konto.Waehrung = FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr)

                                            LVermoegensspiegel_Konto.SummeSoll = LVermoegensspiegel_Konto.SummeSoll + T_SaldenListe_Saldo.SUMME_SOLL
                                            LVermoegensspiegel_Konto.SummeHaben = LVermoegensspiegel_Konto.SummeHaben + T_SaldenListe_Saldo.SUMME_HABEN

                                            LVermoegensspiegel_Konto.Konto_Anzahl = LVermoegensspiegel_Konto.Konto_Anzahl + 1

                                            'Kontenart
                                            DouKontenart_Soll = DouKontenart_Soll + T_SaldenListe_Saldo.SUMME_SOLL
                                            DouKontenart_Haben = DouKontenart_Haben + T_SaldenListe_Saldo.SUMME_HABEN

                                            'Kontoliste hinzufügen
                                            LList_VermoegensspiegelListe.Add(LVermoegensspiegel_Konto)

                                            'add to Datenbank
                                            If LVermoegensspiegel_Konto.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                Info_Zeile("Fehler", "Fehler beim Berechnen des Vermögensspiegels, beim Konto", "", False)
                                            End If

                                        End If
                                    End If
                                End If
                            Else
                                Info_Zeile("Warning", "Das Konto (Zeile:" & J.ToString & " / Klasse:" & I.ToString & " ) kann nicht gelesen werden.", "", False)
                            End If
                        Next
                    Next

                    LVermoegensspiegel_Kontenart.SummeSoll = LVermoegensspiegel_Kontenart.SummeSoll + DouKontenart_Soll
                    LVermoegensspiegel_Kontenart.SummeHaben = LVermoegensspiegel_Kontenart.SummeHaben + DouKontenart_Haben

                    ' Category rows are stored with zero balances. Balances are worked out only
                    ' when a run is listed, from SummeSoll and SummeHaben.
                    LVermoegensspiegel_Kontenart.SaldoSoll = 0
                    LVermoegensspiegel_Kontenart.SaldoHaben = 0


                    'Kontoliste hinzufügen
                    LList_VermoegensspiegelListe.Add(LVermoegensspiegel_Kontenart)

                    'add to Datenbank
                    If LVermoegensspiegel_Kontenart.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                        Info_Zeile("Fehler", "Fehler beim Berechnen des Vermögensspiegels, bei Kontenart", "", False)
                    End If
                Next
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vermögensspiegel_berechnen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Lists a whole run. The overload below lists only the accounts of one category.
    ''' </summary>
    Sub Vermögensspiegel_auflisten(LStr_Berechnungszeit As String, LInt_Art As Integer)
        Dim LVermoegensspiegelListe As List(Of FIMANVermoegensspiegel)
        LblBerechnungsinfo.Text = LStr_Berechnungszeit
        LVermoegensspiegelListe = FIMANVermoegensspiegel.ReadListe(LStr_Berechnungszeit, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Call Vermögensspiegel_auflisten(LVermoegensspiegelListe, LInt_Art)
    End Sub
    Sub Vermögensspiegel_auflisten(LStr_Berechnungszeit As String, LInt_Art As Integer, LStr_Kontenart As String)
        Dim LVermoegensspiegelListe As List(Of FIMANVermoegensspiegel)
        LblBerechnungsinfo.Text = LStr_Berechnungszeit
        LVermoegensspiegelListe = FIMANVermoegensspiegel.ReadListe(LStr_Berechnungszeit, LStr_Kontenart, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Call Vermögensspiegel_auflisten(LVermoegensspiegelListe, LInt_Art)
    End Sub
    Sub Vermögensspiegel_auflisten(VermoegensspiegelListe As List(Of FIMANVermoegensspiegel), LInt_Art As Integer)

        Dim ItemX As ListViewItem
        Dim sKontoNummer As String

        ' Art 0 lists category rows into LvVermoegensspiegel and Art 1 lists account rows into
        ' LvKonten. Any other value clears and fills neither view.
        If LInt_Art = 0 Then
            LvVermoegensspiegel.Items.Clear()
        ElseIf LInt_Art = 1 Then
            LvKonten.Items.Clear()
            MInt_Summenliste_Anzahl = -1
        End If

        Try


            ' An empty list adds no rows and no sum row, so the view that was just cleared stays
            ' empty.
            If VermoegensspiegelListe.Count > 0 Then

                'Summenvariablen für Auflistung
                MDou_Summe_aus_SummeSoll = 0
                MDou_Summe_aus_SummeHaben = 0
                MDou_Summe_aus_Soll = 0
                MDou_Summe_aus_Haben = 0

                'Eintragen
                For Each VermoegensspiegelDaten As FIMANVermoegensspiegel In VermoegensspiegelListe

                    ' Rows of the other Art are skipped. The sums therefore cover only the rows
                    ' shown.
                    If VermoegensspiegelDaten.Art = LInt_Art Then

                        'Salden ermitteln
                        If VermoegensspiegelDaten.SummeSoll > VermoegensspiegelDaten.SummeHaben Then
                            VermoegensspiegelDaten.SaldoSoll = VermoegensspiegelDaten.SummeSoll - VermoegensspiegelDaten.SummeHaben
                        Else
                            VermoegensspiegelDaten.SaldoHaben = VermoegensspiegelDaten.SummeHaben - VermoegensspiegelDaten.SummeSoll
                        End If

                        If VermoegensspiegelDaten.Art = 0 Then
                            sKontoNummer = VermoegensspiegelDaten.Kontenart
                        Else
                            sKontoNummer = VermoegensspiegelDaten.Konto.Trim
                        End If
                        'Add Eintrag
                        ItemX = New ListViewItem(sKontoNummer)
                        ' Account rows carry an extra name column, matching the six columns of
                        ' LvKonten against five in LvVermoegensspiegel.
                        If LInt_Art = 0 Then
                        ElseIf LInt_Art = 1 Then
                            ItemX.SubItems.Add(VermoegensspiegelDaten.Bezeichnung)
                        End If

                        ItemX.SubItems.Add(Helper.Zahlformat(VermoegensspiegelDaten.SummeSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                        ItemX.SubItems.Add(Helper.Zahlformat(VermoegensspiegelDaten.SummeHaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                        ItemX.SubItems.Add(Helper.Zahlformat(VermoegensspiegelDaten.SaldoSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                        ItemX.SubItems.Add(Helper.Zahlformat(VermoegensspiegelDaten.SaldoHaben, ZAHLFORMAT_ART.Standard, False, False, 2))

                        ItemX.ToolTipText = sKontoNummer
                        ' This Tag is overwritten below. Category rows end with Kontenart, which
                        ' the double-click uses to filter accounts. Account rows end with Konto,
                        ' which opens the account statement.
                        ItemX.Tag = VermoegensspiegelDaten.Kontenart

                        If LInt_Art = 0 Then
                            ItemX.Tag = VermoegensspiegelDaten.Kontenart
                        ElseIf LInt_Art = 1 Then
                            ItemX.Tag = VermoegensspiegelDaten.Konto
                        End If
                        If LInt_Art = 0 Then
                            LvVermoegensspiegel.Items.Add(ItemX)
                        ElseIf LInt_Art = 1 Then
                            LvKonten.Items.Add(ItemX)
                            MInt_Summenliste_Anzahl += 1
                            MInt_Summenliste_Kontenart = VermoegensspiegelDaten.ZeileBilanzgliederung
                            GT_SUMMENLISTE_MOG_Konten(MInt_Summenliste_Kontenart, MInt_Summenliste_Anzahl) = New TYPE_DEF_SALDEN_MONATSSUMMEN_KONTEN With {.Str_KONTO_NUMMER = sKontoNummer, .Str_KONTO_NAMEN = VermoegensspiegelDaten.Bezeichnung, .Str_KONTO_SOLL = VermoegensspiegelDaten.SummeSoll, .Str_KONTO_HABEN = VermoegensspiegelDaten.SummeHaben}
                        End If

                        'Summenvariablen für Auflistung
                        MDou_Summe_aus_SummeSoll += VermoegensspiegelDaten.SummeSoll
                        MDou_Summe_aus_SummeHaben += VermoegensspiegelDaten.SummeHaben
                        MDou_Summe_aus_Soll += VermoegensspiegelDaten.SaldoSoll
                        MDou_Summe_aus_Haben += VermoegensspiegelDaten.SaldoHaben

                    End If
                Next

                ItemX = New ListViewItem("Summe")
                If LInt_Art = 0 Then
                ElseIf LInt_Art = 1 Then
                    ' The blank name cell keeps the sum row's amounts under the right columns in
                    ' LvKonten.
                    ItemX.SubItems.Add("")
                End If

                ItemX.SubItems.Add(Helper.Zahlformat(MDou_Summe_aus_SummeSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                ItemX.SubItems.Add(Helper.Zahlformat(MDou_Summe_aus_SummeHaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                ItemX.SubItems.Add(Helper.Zahlformat(MDou_Summe_aus_Soll, ZAHLFORMAT_ART.Standard, False, False, 2))
                ItemX.SubItems.Add(Helper.Zahlformat(MDou_Summe_aus_Haben, ZAHLFORMAT_ART.Standard, False, False, 2))
                ItemX.ToolTipText = "Summe"
                ' The sum row has an empty Tag. Double-clicking it passes an empty string to the
                ' drill-down or to Kontoauszug_aufrufen.
                ItemX.Tag = ""
                ItemX.ForeColor = FIMANFarben.ListViewAnpassung_Summenzeile()

                If LInt_Art = 0 Then
                    LvVermoegensspiegel.Items.Add(ItemX)
                ElseIf LInt_Art = 1 Then
                    LvKonten.Items.Add(ItemX)
                End If


            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vermögensspiegel_auflisten", ex, ex.Message, True, True, False)
        End Try

        ' This code is outside the Try, so the panel switch, the progress reset and the cleared
        ' flag also happen after an exception.
        If LInt_Art = 0 Then
            PanKonten.Visible = False
        ElseIf LInt_Art = 1 Then
            PanKonten.Visible = True
            LvKonten.Visible = True
            PanKonten.BringToFront()
        End If


        'Ende Balken-Display
        Call FortschrittsAnzeigeOff()
        MBoo_Berechnung = False

        'OK
        OKOFF()

    End Sub

    Sub Modul_beenden()
        ' Closing is refused while the calculation flag is set.
        If MBoo_Berechnung = False Then
            Me.Close()
        Else
            Agenten_Speak("Vermögensspiegel", "Bitte warten, es laufen noch Berechnungen", True, True, AgentenSpeakIcons.None)
        End If
    End Sub

    Sub Aktualisieren()
        ' The run stamp is kept so that a later drill-down reads the same run.
        Dim LStr_Berechnungszeit As String = Now.ToShortDateString & " " & Now.ToShortTimeString
        MStr_Berechnungszeit = LStr_Berechnungszeit

        Dim LInt_Art As Integer = 0
        Call Vermögensspiegel_berechnen(LStr_Berechnungszeit)
        Call Vermögensspiegel_auflisten(LStr_Berechnungszeit, LInt_Art)

    End Sub

    Sub Drucken()
        Einstellungen_Drucker.Ueberschrift = "Vermögensspiegel"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.highProperty
        Einstellungen_Drucker.ShowDialog()

        OKON()
        ' Only the category list is printed. The account panel is not included.
        PrintListView = New PrintListView(LvVermoegensspiegel)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn

        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Vermoegensspiegel")
    End Sub

    ''' <summary>
    ''' The parameter is checked again here, so turning it off stops refreshing even while the timer
    ''' keeps ticking.
    ''' </summary>
    Private Sub TimerUpdate_Darstellung_Tick(sender As Object, e As EventArgs) Handles TimerUpdate_Darstellung.Tick
        If FIMANParameter.GBoo_Update_Vermoegensuebersicht Then
            MInt_Update_Zaehler = MInt_Update_Zaehler + 1
            ' Each tick is 60 seconds. With GInt_Update_Zeit = 5, every refresh runs after 5
            ' ticks: after a refresh the counter restarts at 0.
            If MInt_Update_Zaehler >= FIMANParameter.GInt_Update_Zeit Then
                Call Info_Zeile("INFO", "Der Vermögensspiegel wird aktualisiert.", "", False)

                ' The stamp uses the current culture's short date and time formats. Saved keys and
                ' the load list therefore follow the culture settings in use when the run was
                ' made.
                Dim LStr_Berechnungszeit As String = Now.ToShortDateString & " " & Now.ToShortTimeString
                MStr_Berechnungszeit = LStr_Berechnungszeit

                Dim LInt_Art As Integer = 0
                Call Vermögensspiegel_berechnen(LStr_Berechnungszeit)
                Call Vermögensspiegel_auflisten(LStr_Berechnungszeit, LInt_Art)

                MInt_Update_Zaehler = 0
            End If
        End If

    End Sub
    Private Sub SpaltenBreiten_laden()
        Call Helper.SpaltenBreite_laden_Tabelle("Vermoegensspiegel", LvVermoegensspiegel)
        Call Helper.SpaltenBreite_laden_Tabelle("Vermoegensspiegel_Konten", LvKonten)
    End Sub
    Private Sub SpaltenBreiten_speichern()
        Call Helper.SpaltenBreite_speichern_Tabelle("Vermoegensspiegel", LvVermoegensspiegel)
        Call Helper.SpaltenBreite_speichern_Tabelle("Vermoegensspiegel_Konten", LvKonten)
    End Sub

    ''' <summary>
    ''' Colours are applied after InitializeComponent, because the controls must exist first.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub
    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs) Handles PrintPreviewDialog1.Load


    End Sub
    ''' <summary>
    ''' Hilfeassistent
    ''' </summary>
    Public Sub Hilfe_Assistent()

        'offline Hilfe
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Vermoegensspiegel")

        'Assistentform 
        Dim AssForm As New AssistentAllgemein
        Dim LString_ModulName As String = "Vermögensspiegel"

        AssForm.ModulName = "Assistent für '" & LString_ModulName & "'"
        AssForm.ModulVerwendung = "'" & LString_ModulName & "' verwenden"
        AssForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LString_ModulName & "'"
        AssForm.Info = "Im Vermögensspiegel wird eine aktuelle Bilanz errechnet, die Aktiv, die Passiv und dann die GuV-Konten. Unterkonten werden nicht berücksichtig. Es werden nur Jahressummen berechnet."
        AssForm.OfflineHilfe = "OFFLINE_HILFE_Vermoegensspiegel"
        AssForm.Show()
        Call Vordergrund(AssForm, VordergrundArt.BringToFront)

    End Sub
    Sub Konto_aufrufen(LInt_Kontoanzahl As Integer, LInt_Kontoart_Nummer As Integer)
        Try
            Dim LDou_Soll As Double
            Dim LDou_Haben As Double
            Dim LDou_Saldo_Soll As Double
            Dim LDou_Saldo_Haben As Double

            Summenliste_Konten.LvKontendetails.Items.Clear()

            ' The bound is inclusive. Positions with an empty account number are skipped.
            For II As Integer = 0 To LInt_Kontoanzahl

                If Not GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_NUMMER = "" Then
                    Dim ItemXX As New ListViewItem(GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_NUMMER)
                    'Konto
                    ItemXX.SubItems.Add(GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_NAMEN)

                    LDou_Soll = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_SOLL
                    LDou_Haben = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_HABEN

                    ' Unlike the listing, this path sets the other balance side to 0 explicitly.
                    If GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_SOLL > GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_HABEN Then
                        LDou_Saldo_Soll = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_SOLL - GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_HABEN
                        LDou_Saldo_Haben = 0
                    Else
                        LDou_Saldo_Haben = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_HABEN - GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_SOLL
                        LDou_Saldo_Soll = 0
                    End If

                    ItemXX.SubItems.Add(Helper.Zahlformat(LDou_Soll, ZAHLFORMAT_ART.Standard, False, False, 2))
                    ItemXX.SubItems.Add(Helper.Zahlformat(LDou_Haben, ZAHLFORMAT_ART.Standard, False, False, 2))
                    ItemXX.SubItems.Add(Helper.Zahlformat(LDou_Saldo_Soll, ZAHLFORMAT_ART.Standard, False, False, 2))
                    ItemXX.SubItems.Add(Helper.Zahlformat(LDou_Saldo_Haben, ZAHLFORMAT_ART.Standard, False, False, 2))

                    ItemXX.Tag = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_NUMMER
                    ItemXX.ToolTipText = GT_SUMMENLISTE_MOG_Konten(LInt_Kontoart_Nummer, II).Str_KONTO_NUMMER

                    Summenliste_Konten.LvKontendetails.Items.Add(ItemXX)
                End If
            Next

            Summenliste_Konten.MdiParent = Hauptmenue_MDIForm
            Summenliste_Konten.WindowState = FormWindowState.Maximized
            Summenliste_Konten.Show()
            Call Vordergrund(Summenliste_Konten, VordergrundArt.BringToFront)
            Summenliste_Konten.Focus()

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vermögensspiegel_Listview1_DC", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Private Sub LvVermoegensspiegel_DoubleClick(sender As Object, e As EventArgs) Handles LvVermoegensspiegel.DoubleClick
        'Klasse?
        Dim LInt_Zeile As Integer
        Dim LStr_Kontenart As String
        Dim LInt_Art As Integer
        LInt_Zeile = Helper.Get_Zeile(LvVermoegensspiegel)
        LStr_Kontenart = Helper.Get_TagString(LvVermoegensspiegel)
        LInt_Art = 1

        ' This reads the run last set in MStr_Berechnungszeit by Aktualisieren or by the load
        ' list, filtered to the clicked category.
        Call Vermögensspiegel_auflisten(MStr_Berechnungszeit, LInt_Art, LStr_Kontenart)
        ' The chosen category's accounts also open in the Summenliste.
        If MInt_Summenliste_Anzahl >= 0 Then Konto_aufrufen(MInt_Summenliste_Anzahl, MInt_Summenliste_Kontenart)

    End Sub
    Sub Laden()
        Dim LList_Str As List(Of String)
        Try
            PanLaden.Visible = True
            PanLaden.BringToFront()
            LbLadenauswahl.Items.Clear()

            ' Each entry is the stamp of an earlier saved run.
            LList_Str = FIMANVermoegensspiegel.ReadListeBisherigeBerechnungen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            For Each S As String In LList_Str

                LbLadenauswahl.Items.Add(S)

            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vermögensspiegel_Laden", ex, ex.Message, True, True, False)
        End Try

    End Sub
    Private Sub LbLadenauswahl_DoubleClick(sender As Object, e As EventArgs) Handles LbLadenauswahl.DoubleClick
        Dim LInt_Art As Integer
        PanLaden.Visible = False
        ' The selected text is a stored StandDatum and is used as the key as it stands.
        MStr_Berechnungszeit = LbLadenauswahl.Text
        LInt_Art = 0
        Call Vermögensspiegel_auflisten(MStr_Berechnungszeit, LInt_Art)

    End Sub
    Private Sub LvVermoegensspiegel_Click(sender As Object, e As EventArgs) Handles LvVermoegensspiegel.Click
        PanKonten.Visible = False
        PanLaden.Visible = False
    End Sub


    Private Sub LvKonten_DoubleClick(sender As Object, e As EventArgs) Handles LvKonten.DoubleClick
        Dim LStr_Kontonummer As String
        LStr_Kontonummer = Helper.Get_TagString(LvKonten)

        ' The statement is opened for the current booking year, not for the year of the listed
        ' run.
        Call Kontoauszug_aufrufen(LStr_Kontonummer, FIMANParameter.GStr_BuchungsJahr)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        PanKonten.Visible = False
        PanLaden.Visible = False
    End Sub
End Class
