Public Class Saldenliste_Anzeige

    ''' <summary>
    ''' This tab page is created once per form instance and is shared by Load, Activated and
    ''' FormClosing.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strSaldenliste)
    Dim pForm As Hauptmenue_MDIForm                                                                         'MDIParentForm
    Dim MInt_Beleg As String
    Dim MStr_Soll As String
    Dim MStr_Haben As String
    Dim MBoo_Konto_ausgewaehlt As Boolean
    Dim PrintListView As New PrintListView                                                                  'Klasse zur Übergabe des Listviews - zum Drucken
    ''' <summary>
    ''' This counts timer ticks since the last automatic refresh. It is set to -1 after each
    ''' refresh.
    ''' </summary>
    Dim MInt_Update_Zaehler As Integer                                                                      'Zählvariable zum Update der Saldenliste
    Dim MStr_Suchbegriff As String = ""                                                                     'Suchstring für die Listview
    ''' <summary>
    ''' This flag is checked by Modul_beenden to block closing while a list or recalculation is
    ''' running.
    ''' </summary>
    Dim MBoo_Berechnung_laeuft As Boolean = False                                                           'TRUE, wenn derzeit eine Berechnung läuft.
    Dim MInt_KontenZeile As Integer                                                                         'Welche Kontozeile wurde ausgewählt?
    Dim MInt_KontenKlasse As Integer                                                                        'Welche Kontoklasse wurde ausgewählt?

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//
    '//  SupportProcedures
    '//
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Sub CreateSuchenTextBox()

    End Sub

    Public Sub CreateTravelButton()

    End Sub

    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 0
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    ''' <summary>
    ''' All listing paths go through here, always with LBoo_Leerzeilen_Loeschen = False.
    ''' </summary>
    Private Sub SaldenListen(ByVal LInt_Klasse As Integer, ByVal LBoo_Leerzeilen_Loeschen As Boolean, ByVal LStr_Suchbegriff As String, ByVal LSQLServer As SQLDatenbank)
        Salden_AufListen(LInt_Klasse, LBoo_Leerzeilen_Loeschen, LStr_Suchbegriff, LSQLServer)
    End Sub

    ''' <summary>
    ''' Fills the list for one account class and the year shown in cboBuchungsJahre, keeping
    ''' only rows whose joined account text contains the search term. MBoo_Berechnung_laeuft
    ''' stays True for the whole run so Modul_beenden refuses to close the form meanwhile.
    ''' </summary>
    Public Sub Salden_AufListen(ByVal LInt_Klasse As Integer, ByVal LBoo_Leerzeilen_Loeschen As Boolean, ByVal LStr_Suchbegriff As String, ByVal LSQLServer As SQLDatenbank)
        MBoo_Berechnung_laeuft = True

        ' OKON is paired with the OKOFF at the end of this method.
        Call OKON()

        Dim LInt_Zeile As Integer
        Dim LInt_LetzteZeile As Integer
        Dim LStr_Buchungsjahr As String
        Dim LStr_Saldo_Soll As String
        Dim LStr_Saldo_Haben As String
        Dim LStr_Kontoinformation As String
        Dim LRec_Konten As TYPE_DEF_SALDENLISTE_NEU
        Dim LRec_TagesWerte As TYPE_DEF_TAGESWERTE

        ' The year is taken from the combo text, trimmed, so the list follows whatever year is
        ' selected there.
        LStr_Buchungsjahr = Helper.Trim(cboBuchungsJahre.Text)
        LRec_TagesWerte.SOLL = 0
        LRec_TagesWerte.HABEN = 0

        Try
            ' The stored balances are recalculated before listing only while this global flag
            ' is set. Otherwise the stored sums are shown.
            If GBoo_SaldenListe_BerechnungsPflicht = True Then
                Call SaldenListe_berechnen(LStr_Buchungsjahr, LSQLServer)

            End If

            With LvSaldenliste
                .Items.Clear()

                ' KontoDB is indexed (row, class), with rows 0 to 330 per class. Without the
                ' empty-row scan below, all 331 rows are visited. Every caller in this form
                ' passes False for LBoo_Leerzeilen_Loeschen, so this full range is what
                ' normally runs.
                LInt_LetzteZeile = 330

                ' With the scan, the loop stops at the last row with Konto_belegt = 1. If no
                ' row is occupied, LInt_LetzteZeile stays 0 and only row 0 is listed.
                If LBoo_Leerzeilen_Loeschen = True Then
                    LInt_LetzteZeile = 0
                    For LInt_Zeile = 0 To 330
                        If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) Then

                            If KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then 'Keine leeren Zeilen anzeigen
                                LInt_LetzteZeile = LInt_Zeile
                            End If
                        Else
                            'Medlung am PC: >keine Konto an Zeile x
                            Call Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Zeile.ToString & " / Klasse:" & LInt_Klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                        End If
                    Next
                End If

                'Kontenplan aktuell lesen
                If LInt_Klasse < 0 Or LInt_Klasse > 9 Then LInt_Klasse = 0
                ' The account plan is reloaded from the database on every call, including each
                ' keystroke in the search box. The class has already been forced into 0 to 9,
                ' so the array index below stays in range.
                KontoDB = KontenplanDatenbank_laden(KontoDB, LStr_Buchungsjahr, LInt_Klasse, LSQLServer)

                ' When loading returns nothing, the list simply stays empty because Items was
                ' cleared above.
                If Not IsNothing(KontoDB) Then
                    For LInt_Zeile = 0 To LInt_LetzteZeile

                        If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) Then
                            'Kontoinformationen in vergleichbaren String überführen
                            LStr_Kontoinformation = KontoDB(LInt_Zeile, LInt_Klasse).Nummer
                            ' The fields are joined with no separator, so a term can match
                            ' across a field boundary. For example, Nummer "1200" and
                            ' Kurzzeichen "BANK" give "1200BANK", and "00BA" finds it. Both
                            ' sides are upper-cased, so the search ignores case. InStr with an
                            ' empty term returns 1, so an empty search lists every account.
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Kurzzeichen
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Namen1
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Namen2
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Namen3
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Erloesberichtigung
                            LStr_Kontoinformation = LStr_Kontoinformation & KontoDB(LInt_Zeile, LInt_Klasse).Unterkonto

                            'Kontoinformationen durchsuchen + falls gefunden => Kontodaten auflisten
                            If InStr(LStr_Kontoinformation.ToUpper, LStr_Suchbegriff.ToUpper) > 0 Then

                                'Salden ermittlen
                                LRec_Konten.SUMME_SOLL = KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll
                                LRec_Konten.SUMME_HABEN = KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben

                                ' The balance is placed on one side only. For example, Soll
                                ' 1500 and Haben 400 give Saldo Soll 1100 and Saldo Haben 0.
                                ' Equal sums give 0 on both sides.
                                If LRec_Konten.SUMME_SOLL > LRec_Konten.SUMME_HABEN Then
                                    LRec_Konten.SALDO_SOLL = LRec_Konten.SUMME_SOLL - LRec_Konten.SUMME_HABEN
                                    LRec_Konten.SALDO_HABEN = 0

                                ElseIf LRec_Konten.SUMME_SOLL < LRec_Konten.SUMME_HABEN Then
                                    LRec_Konten.SALDO_SOLL = 0
                                    LRec_Konten.SALDO_HABEN = LRec_Konten.SUMME_HABEN - LRec_Konten.SUMME_SOLL

                                ElseIf LRec_Konten.SUMME_SOLL = LRec_Konten.SUMME_HABEN Then
                                    LRec_Konten.SALDO_SOLL = 0
                                    LRec_Konten.SALDO_HABEN = 0
                                End If
                                'TAGESWERTE aufsummieren
                                LRec_TagesWerte.SOLL = LRec_TagesWerte.SOLL + LRec_Konten.SUMME_SOLL
                                LRec_TagesWerte.HABEN = LRec_TagesWerte.HABEN + LRec_Konten.SUMME_HABEN

                                'Anzeigeformat für Kontensummen berichtigen
                                MStr_Soll = Zahlformat(LRec_Konten.SUMME_SOLL, ZAHLFORMAT_ART.Standard, False, False, 2)
                                MStr_Haben = Zahlformat(LRec_Konten.SUMME_HABEN, ZAHLFORMAT_ART.Standard, False, False, 2)
                                LStr_Saldo_Soll = Zahlformat(LRec_Konten.SALDO_SOLL, ZAHLFORMAT_ART.Standard, False, False, 2)
                                ' The filter below decides "has a balance" by testing these
                                ' formatted strings for emptiness, not the numbers, so it
                                ' depends on how Zahlformat renders a zero.
                                LStr_Saldo_Haben = Zahlformat(LRec_Konten.SALDO_HABEN, ZAHLFORMAT_ART.Standard, False, False, 2)

                                'Anzeige von Konten ohne Saldo verhindern
                                If (ChkKontenMitSaldo.Checked = True And (LStr_Saldo_Soll <> "" Or LStr_Saldo_Haben <> "")) Or (ChkKontenMitSaldo.Checked = False) Then

                                    'Zur Saldenliste hinzufügen
                                    Dim LoLVI As New ListViewItem(KontoDB(LInt_Zeile, LInt_Klasse).Nummer)
                                    LoLVI.SubItems.Add(KontoDB(LInt_Zeile, LInt_Klasse).Kurzzeichen)
                                    LoLVI.SubItems.Add(MStr_Soll)   'Summe Soll
                                    LoLVI.SubItems.Add(MStr_Haben)  'Summe Haben
                                    LoLVI.SubItems.Add(LStr_Saldo_Soll) 'Saldo Soll
                                    LoLVI.SubItems.Add(LStr_Saldo_Haben) 'Saldo Haben
                                    LoLVI.SubItems.Add(KontoDB(LInt_Zeile, LInt_Klasse).Namen1) 'Kontobezeichnung
                                    LoLVI.SubItems.Add(X_anzeigen(KontoDB(LInt_Zeile, LInt_Klasse).KontoSperre))
                                    ' Tag holds the KontoDB row, not the list position.
                                    ' Get_Tag in Konto_Info and
                                    ' Saldenliste_KontoauszugAufrufen reads it back, so the
                                    ' lookup still works after sorting or filtering.
                                    LoLVI.Tag = LInt_Zeile
                                    LoLVI.ToolTipText = KontoDB(LInt_Zeile, LInt_Klasse).Nummer
                                    ' Index 0 (Standard) adds every row. Index 1 (Kurzfassung)
                                    ' adds only rows with a non-blank number. Any other index,
                                    ' such as -1 before Darstellungsformen_auflisten has run,
                                    ' adds nothing.
                                    If cboDarstellungsform.SelectedIndex = 0 Or (cboDarstellungsform.SelectedIndex = 1 And Helper.Trim(KontoDB(LInt_Zeile, LInt_Klasse).Nummer) <> "") Then
                                        LvSaldenliste.Items.Add(LoLVI)
                                    End If
                                End If
                            End If
                        Else
                            'Medlung am PC: >keine Konto an Zeile x
                            Call Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Zeile.ToString & " / Klasse:" & LInt_Klasse.ToString & " ) konnte nicht gelesen werden.", "", False)
                        End If

                    Next

                Else
                    'Medlung am PC: >keine Daten
                End If

                .Refresh()
            End With
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Salden_Auflisten", ex, ex.Message, True, True, False)
        End Try
        ' This sits after the Try, so the flag and the OKON from the start are reset even when
        ' an exception was caught.
        MBoo_Berechnung_laeuft = False
        Call OKOFF()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 1
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 2
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 3
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 4
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 5
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 6
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 7
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 8
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 9
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    ''' <summary>
    ''' The menu state is applied again on every activation, so switching between MDI children
    ''' shows this form's actions.
    ''' </summary>
    Private Sub Saldenliste_Anzeige_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call Saldenliste_Anzeige_SetMode()
        Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strSaldenliste, Modul.Salden, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' This builds the menu description for this module: six action texts, print and preview,
    ''' help and assistant. SetMode applies it.
    ''' </summary>
    Public Sub Saldenliste_Anzeige_SetMode()
        Dim LobjMode As New FIMANAnsicht
        With LobjMode
            .Titel = My.Resources.SpracheRessource.strSaldenliste

            'Gruppe 'Modul'
            '------------------------------------------------------------------------
            .TabStart = True
            .GroupModul = True

            .TextExit = My.Resources.SpracheRessource.strModulBeenden

            'Gruppe 'Hilfe'
            '-----------------------------------------------------------------------------
            .GroupHilfe = True

            'Gruppe Aktionen
            .GroupAktionen = True

            'Aktion 1
            .GroupAktion1 = True
            .GroupAktion2 = True
            .GroupAktion3 = True
            .GroupAktion4 = True
            .GroupAktion5 = True
            .GroupAktion6 = True

            '--- KI
            .Assistent = True

            .TextAktion1 = My.Resources.SpracheRessource.strKontoauszug
            .TextAktion2 = My.Resources.SpracheRessource.strSaldensumme
            .TextAktion3 = My.Resources.SpracheRessource.strVermoegensspiegel
            .TextAktion4 = My.Resources.SpracheRessource.strBerechnen
            .TextAktion5 = My.Resources.SpracheRessource.strSpeichern
            .TextAktion6 = My.Resources.SpracheRessource.strKontenInfo

            .GroupAnsichtDrucken = True


            'Hilfe
            '----------------------------------------
            .GroupHilfe = True
            .Hilfe = True

            'Assistent
            '----------------------------------------
            .Assistent = True
        End With

        Call Hauptmenue_MDIForm.SetMode(LobjMode)
    End Sub

    Private Sub Saldenliste_Anzeige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Column widths and the checkbox state are written under section "Saldenliste".
        ' Saldenliste_Anzeige_Load reads the same keys, so the names must stay the same in
        ' both places.
        Call Helper.SpaltenBreite_speichern_Tabelle("Saldenliste", LvSaldenliste)

        'Speichern ob Kontensumme 0 ist und angezeigt wird
        Dim ergebnis As Integer = INIFile.Schreiben("Saldenliste", "KontenMitSaldoDarstellen", ChkKontenMitSaldo.Checked, 2)

        ' This removes the tab that TabSteuerung created in Load, using the same pForm and tp.
        Call TabSteuerungRemove(pForm, tp)

    End Sub

    Public Sub Jahre_auflisten()
        Dim LInt_Anzahl As Integer
        Dim LInt_Offset As Integer
        Dim LInt_Jahr As Integer
        Dim LInt_Zeile As Integer

        LInt_Anzahl = Buchungsjahre_suchen(GSQLServer)

        If LInt_Anzahl > 0 Then
            cboBuchungsJahre.Items.Clear()
            LInt_Offset = 0

            ' GStr_Jahre is read from index 1 to LInt_Anzahl. LInt_Zeile records the 1-based
            ' position of GStr_BuchungsJahr.
            For LInt_Jahr = 1 To LInt_Anzahl
                cboBuchungsJahre.Items.Add(Trim(GStr_Jahre(LInt_Jahr)))
                LInt_Offset = LInt_Offset + 1
                If Trim(GStr_Jahre(LInt_Jahr)) = GStr_BuchungsJahr Then LInt_Zeile = LInt_Offset
            Next LInt_Jahr

            ' If the current booking year is not in the list, LInt_Zeile stays 0 and the index
            ' becomes -1, leaving no year selected. Setting the index fires
            ' cboBuchungsJahre_SelectedIndexChanged.
            cboBuchungsJahre.SelectedIndex = LInt_Zeile - 1
        Else
            ' When no years are found, the global booking year is the only entry, so the combo
            ' never stays empty.
            cboBuchungsJahre.Items.Clear()
            cboBuchungsJahre.Items.Add(GStr_BuchungsJahr)
            cboBuchungsJahre.SelectedIndex = 0

        End If
    End Sub

    Public Sub FarbenFestlegen()
        ' Double buffering reduces flicker while the list is cleared and refilled.
        Me.DoubleBuffered = True

        Call HintergrundAnpassungForm(CType(Me, System.Windows.Forms.Form), FormArt.Normal)
        Call SchriftanpassungenAlle(Me, FormArt.Normal)

        Call ButtonAnpassung(btnKlasse0Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse1Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse2Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse3Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse4Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse5Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse6Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse7Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse8Metro, FormArt.Metro, True)
        Call ButtonAnpassung(btnKlasse9Metro, FormArt.Metro, True)

        Call ButtonAnpassung(btnSuchenLoeschen, FormArt.Normal, True)

        Call ListViewAnpassung(LvSaldenliste, True, FormArt.Normal, False, False, FormName.Standard)

        Label2.ForeColor = Tablet_ForeColor_Hervorheben()
        Label3.ForeColor = Tablet_ForeColor_Hervorheben()
        Label4.ForeColor = Tablet_ForeColor_Hervorheben()
        Label5.ForeColor = Tablet_ForeColor_Hervorheben()
        Label6.ForeColor = Tablet_ForeColor_Hervorheben()

        Call Tablet_Textbox_Suchfeld(SuchenTextBox)
    End Sub

    Private Sub Saldenliste_Anzeige_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TabSteuerung returns the MDI parent that is used later for the tab and for removing
        ' it on close.
        pForm = TabSteuerung(pForm, Me, tp)

        Call OKON()

        'Ob KontensummeMit 0 Anzeigen soll
        ChkKontenMitSaldo.Checked = INIFile.Auslesen("Saldenliste", "KontenMitSaldoDarstellen", False, 2)

        Call Info_Zeile("DEBUG", "--- Saldenliste wurde aufgerufen ---", "", False)
        Call Helper.SpaltenBreite_laden_Tabelle("Saldenliste", LvSaldenliste)

        'Kontoklasse auf 0 setzen
        MInt_KontenKlasse = 0

        ' Order matters here. Setting the year index fires
        ' cboBuchungsJahre_SelectedIndexChanged, and setting the display index fires
        ' cboDarstellungsform_SelectedIndexChanged, so the list is built by those handlers
        ' before the explicit call below. The checkbox was restored from the INI file before
        ' this. Setting Checked in code raises no Click, so that restore does not rebuild the
        ' list.
        Call Jahre_auflisten()
        Call Darstellungsformen_auflisten()
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)

        ' Each tick is 60000 ms, one minute. The refresh count is kept in
        ' TimerUpdate_Darstellung_Tick.
        TimerUpdate_Darstellung.Enabled = FIMANParameter.GBoo_Update_Saldenliste

        Call CreateSuchenTextBox()
        Call CreateTravelButton()

        Call OKOFF()
    End Sub

    Public Sub Hilfe_Assistent()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Saldenliste")
        Dim ofrmAssistent As New AssistentAllgemein
        With ofrmAssistent
            .ModulName = "Assistent für 'Saldenliste'"
            .ModulVerwendung = "'Saldenliste' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Saldenliste'"
            .Info = "In der Saldenliste wird der aktuelle Stand der jeweiligen Konten dargestellt. Es werden immer die Jahressummen angezeigt. Die Gliederung entspricht dem Kontenplan."
            .OfflineHilfe = "OFFLINE_HILFE_Saldenliste"
            .Show()
        End With
        Call Vordergrund(ofrmAssistent, VordergrundArt.BringToFront)
    End Sub

    Public Sub Kontoauszug_aufrufen()

        'Maximale Anzahl der möglichen Einträge abprüfen
        If MInt_KontenZeile > 330 Then Exit Sub
        If MInt_KontenKlasse > 9 Then Exit Sub

        If Not IsNothing(KontoDB(MInt_KontenZeile, MInt_KontenKlasse)) Then
            'Prüfen ob es sich um ein belegtes Konto handelt
            If KontoDB(MInt_KontenZeile, MInt_KontenKlasse).Konto_belegt = 1 Then
                '-> 'Elemente im Kontoauszug auflisten
                GEnu_KontoArt = KontoArt.Kontoauszug
                Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
                Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
                ' Row and class are set before Show and Auflisten, because Auflisten lists the
                ' account given by these two properties.
                Kontoauszug_Auflisten.KontenZeile = MInt_KontenZeile
                Kontoauszug_Auflisten.KontenKlasse = MInt_KontenKlasse
                Kontoauszug_Auflisten.Show()
                Kontoauszug_Auflisten.Auflisten()
                Kontoauszug_Auflisten.TopMost = True
            End If       'Konto mit Buchung
        Else
            Call Info_Zeile("ERROR", "Es konnte kein Konto erkannt werden", "", False)
        End If          'Konto vorhanden


    End Sub

    Public Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = False Then Me.Close() Else Agenten_Speak("Saldenliste", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
    End Sub


    Public Sub Konto_Info()
        Call Info_Zeile("", "", "", False)
        'Konto hat keine Einzelpositionen -> Kontodetail anzeigen
        If LvSaldenliste.SelectedItems.Count > 0 Then
            Try
                Dim LInt_KontenZeile As Integer
                ' Same Tag lookup as the double-click path. The class is that of the list
                ' currently shown.
                LInt_KontenZeile = Get_Tag(LvSaldenliste)
                If Not IsNothing(KontoDB(LInt_KontenZeile, MInt_KontenKlasse)) Then
                    Konten_Info.KontenZeile = LInt_KontenZeile
                    Konten_Info.KontenKlasse = MInt_KontenKlasse
                    Konten_Info.Show()
                    Konten_Info.TopMost = True
                Else
                    Call Info_Zeile("Info", "Es wurde keine korrektes Konto ausgewählt", "", False)
                End If
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "tlvSaldenliste_Konto_Info", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Public Sub Kontoauszug_anzeigen()
        ' MBoo_Konto_ausgewaehlt is only set True, by a click or double-click on a valid row,
        ' and is never reset, so after the first pick the last chosen row is used.
        If MBoo_Konto_ausgewaehlt = True Then
            Call Kontoauszug_aufrufen()
        Else
            Agenten_Speak("Kontoauszug", "Bitte erst das Konto auswählen.", True, False, AgentenSpeakIcons.Keine)
        End If
    End Sub

    Public Sub SaldenSummen_anzeigen()
        'Aufruf
        '--------------------------------------------------------------------------
        Call Aufrufen_Salden_Summen()
    End Sub

    Public Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Chat_Eingabe("vermögensspiegel")
    End Sub

    Public Sub Saldenliste_neu_berechnen()
        ' SaldenListe_berechnen runs unconditionally here, whereas Salden_AufListen only
        ' recalculates when GBoo_SaldenListe_BerechnungsPflicht is set.
        MBoo_Berechnung_laeuft = True
        Dim LStr_Buchungsjahr As String
        LStr_Buchungsjahr = Helper.Trim(cboBuchungsJahre.Text)
        Call Info_Zeile("INFO", "Die Saldenliste wird für das Jahr " + LStr_Buchungsjahr + " neu berechnet ...", "", False)
        Call SaldenListe_berechnen(LStr_Buchungsjahr, GSQLServer)
        'Anzeige ändern durch Aufruf
        '--------------------------------------------------------------------------
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
        Call Info_Zeile("INFO", "Die Saldenliste ist neu berechnet !", "", False)
        ' Salden_AufListen has already reset this flag when it returned, so it is False from
        ' that point on.
        MBoo_Berechnung_laeuft = False
    End Sub

    Public Sub drucken()
        '--- Print
        Try

            ' The heading names only the class shown, because the printout is made from the
            ' current list contents.
            Einstellungen_Drucker.Ueberschrift = "Saldenliste, Klasse " & MInt_KontenKlasse.ToString
            Einstellungen_Drucker.Landscape = True
            Einstellungen_Drucker.Farbe = System.Drawing.Color.LightBlue
            Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.SData
            Einstellungen_Drucker.ShowDialog()

            ' This OKON is paired with the OKOFF after the Try, which runs even when printing
            ' fails.
            Call OKON()

            ' A new PrintListView is built from the list as it stands now, including the
            ' search, saldo and short-view filters.
            PrintListView = New PrintListView(LvSaldenliste)
            PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
            PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
            PrintListView.Landscape = Einstellungen_Drucker.Landscape
            PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
            PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

            PrintListView.Preview(Einstellungen_Drucker.Drucker)

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Saldenliste_drucken", ex, ex.Message, True, True, False)
        End Try

        '---
        Call OKOFF()
    End Sub

    Public Sub Saldenliste_speichern()


        Chat_Eingabe("speichern")


    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Saldenliste")
    End Sub

    Private Sub TimerUpdate_Darstellung_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUpdate_Darstellung.Tick
        'Zählvariable ins Programm einbauen
        If GBoo_Update_Saldenliste = True Then
            ' With GInt_Update_Zeit = 5, every refresh comes after 5 ticks (5 minutes).
            MInt_Update_Zaehler = MInt_Update_Zaehler + 1
            If MInt_Update_Zaehler >= FIMANParameter.GInt_Update_Zeit Then
                Call Info_Zeile("INFO", "Die Saldenliste wird aktualisiert.", "", False)
                SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
                MInt_Update_Zaehler = 0
            End If
        End If
    End Sub

    Private Sub SuchenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MStr_Suchbegriff = SuchenTextBox.Text
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub SuchenZurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchenTextBox.Text = ""
        Call SuchenButton_Click(sender, e)
    End Sub

    Private Sub cboBuchungsJahre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBuchungsJahre.SelectedIndexChanged
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 0
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 1
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 2
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 3
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 4
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 5
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 6
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 7
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 8
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_KontenKlasse = 9
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub SuchenTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        Call BingBlogger(e)
    End Sub

    Private Sub btnSuchenLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchenLoeschen.Click
        ' Clearing the text raises TextChanged, which stores the empty term and lists the
        ' class again.
        SuchenTextBox.Text = ""
    End Sub

    Private Sub SuchenTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuchenTextBox.TextChanged
        ' Every change, including each typed character, relists the class and reloads the
        ' account plan.
        MStr_Suchbegriff = SuchenTextBox.Text
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub Saldenliste_anzeigen()
        Label2.Text = ""
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""

        Call Info_Zeile("", "", "", False)
        'Konto hat keine Einzelpositionen -> Kontodetail anzeigen
        If LvSaldenliste.SelectedItems.Count > 0 Then
            Try
                Dim LInt_Zeile As Integer
                LInt_Zeile = Get_Tag(LvSaldenliste)
                ' The labels are cleared first, so a click on an empty area or an unreadable
                ' row leaves them blank.
                If Not IsNothing(KontoDB(LInt_Zeile, MInt_KontenKlasse)) Then
                    Label2.Text = KontoDB(LInt_Zeile, MInt_KontenKlasse).Nummer
                    Label3.Text = KontoDB(LInt_Zeile, MInt_KontenKlasse).Kurzzeichen
                    Label4.Text = KontoDB(LInt_Zeile, MInt_KontenKlasse).Namen1
                    Label5.Text = KontoDB(LInt_Zeile, MInt_KontenKlasse).Namen2
                    Label6.Text = KontoDB(LInt_Zeile, MInt_KontenKlasse).Namen3

                    MInt_KontenZeile = LInt_Zeile

                    MBoo_Konto_ausgewaehlt = True
                Else
                    Call Info_Zeile("Info", "Es wurde keine korrektes Konto ausgewählt", "", False)
                End If
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "tlvSaldenliste_ClickElement", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Private Sub Saldenliste_KontoauszugAufrufen()
        Try
            If LvSaldenliste.SelectedItems.Count > 0 Then
                ' The row comes from the Tag written in Salden_AufListen. The class is
                ' MInt_KontenKlasse, which every listing path sets before building the list.
                MInt_KontenZeile = Get_Tag(LvSaldenliste)
                MBoo_Konto_ausgewaehlt = True
                Kontoauszug_aufrufen()
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "tlvSaldenliste_DoubleClickElement", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub btnKlasse0Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse0Metro.Click
        MInt_KontenKlasse = 0
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse1Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse1Metro.Click
        MInt_KontenKlasse = 1
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse2Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse2Metro.Click
        MInt_KontenKlasse = 2
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse3Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse3Metro.Click
        MInt_KontenKlasse = 3
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse4Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse4Metro.Click
        MInt_KontenKlasse = 4
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse5Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse5Metro.Click
        MInt_KontenKlasse = 5
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse6Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse6Metro.Click
        MInt_KontenKlasse = 6
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse7Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse7Metro.Click
        MInt_KontenKlasse = 7
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse8Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse8Metro.Click
        MInt_KontenKlasse = 8
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub btnKlasse9Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse9Metro.Click
        MInt_KontenKlasse = 9
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    ''' <summary>
    ''' Legt die Anzeigeformen für die Salden fest (Standard / Kurzliste)
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub Darstellungsformen_auflisten()
        ' Salden_AufListen tests these positions: 0 lists all rows, 1 only rows with an
        ' account number. Keep the order when adding entries.
        cboDarstellungsform.Items.Clear()
        cboDarstellungsform.Items.Add("Standard")
        cboDarstellungsform.Items.Add("Kurzfassung")
        cboDarstellungsform.SelectedIndex = 0
    End Sub

    Private Sub cboDarstellungsform_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDarstellungsform.SelectedIndexChanged
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub

    Private Sub LvSaldenliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvSaldenliste.Click
        Call Saldenliste_anzeigen()
    End Sub

    Private Sub LvSaldenliste_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvSaldenliste.DoubleClick
        Call Saldenliste_KontoauszugAufrufen()
    End Sub

    Private Sub LvSaldenliste_DrawColumnHeader(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles LvSaldenliste.DrawColumnHeader

    End Sub

    Private Sub LvSaldenliste_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles LvSaldenliste.DrawItem

    End Sub

    Private Sub LvSaldenliste_DrawSubItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles LvSaldenliste.DrawSubItem

    End Sub

    Private Sub LvSaldenliste_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LvSaldenliste.ColumnClick
        Dim lAlist As System.Collections.ArrayList
        ' There is one sort type per column, in the column order from the designer: number,
        ' short name, four amount columns, name, lock. A new column needs an entry here, or
        ' lAlist(e.Column) goes out of range.
        lAlist = New System.Collections.ArrayList(New String() {"Text", "Text", "Zahl", "Zahl", "Zahl", "Zahl", "Text", "Text"})

        Call ListviewSorter(LvSaldenliste, sender, e, lAlist(e.Column).ToString)

    End Sub

    ''' <summary>
    ''' Click, not CheckedChanged, is handled, so only a user change relists. The state restored
    ''' in Load does not.
    ''' </summary>
    Private Sub ChkKontenMitSaldo_Click(sender As Object, e As EventArgs) Handles ChkKontenMitSaldo.Click
        SaldenListen(MInt_KontenKlasse, False, MStr_Suchbegriff, GSQLServer)
    End Sub
End Class
