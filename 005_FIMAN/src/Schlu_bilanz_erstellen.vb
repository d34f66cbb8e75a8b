Imports System.Resources
Imports ObteNix
Imports System.Windows.Forms
Public Class Schlußbilanz_erstellen
    '**
    '*************
    '* Klasse zum Erstellen der Jahresabschlußbuchungen
    '*************
    '*
    Private tp As New TabPage(My.Resources.SpracheRessource.strSchlussbilanz)
    ''' <summary>
    ''' Set by TabSteuerung in Load and passed again to TabSteuerungRemove on closing, so both calls
    ''' work on the same tab.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm
    Dim MStr_Konto_GuV As String = ""
    Dim MStr_Konto_SBK As String = ""
    Dim MInt_Ansicht As Integer
    Dim PrintListView As New PrintListView
    Dim MBoo_Berechnung_laeuft As Boolean = False
    Private Sub Schlußbilanz_erstellen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetMode()

    End Sub
    ''' <summary>
    ''' This runs on every activation, so the main menu switches to this module each time the form
    ''' gets focus.
    ''' </summary>
    Public Sub SetMode()
        '*** Mode des Hauptmenues ändern ********

        Dim tmpAnsicht As New FIMANAnsicht

        'Titel
        tmpAnsicht.Titel = My.Resources.SpracheRessource.strSchlussbilanz
        'Tab Start
        tmpAnsicht.TabStart = True
        'Gruppe Modul soll sichtbar sein
        tmpAnsicht.GroupModul = True
        'Text im Befehlbutton 'btn_ExitApplikation'
        tmpAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden

        '*** Gruppe Hilfe soll sichtbar sein ***
        tmpAnsicht.GroupHilfe = True

        'Assistent
        tmpAnsicht.Assistent = True

        'Gruppe Drucken
        tmpAnsicht.GroupAnsichtDrucken = True

        'Mode des Hauptmenues ändern
        Hauptmenue_MDIForm.SetMode(tmpAnsicht)

        'HauptmenueName setzen
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strSchlussbilanz, Modul.SBK, True, pForm, tp)
        '*************************************
    End Sub

    '************************
    Public Sub Modul_beenden()
        '***
        '* Beenden des Moduls: Schlußbilanz
        '**

        'wenn Berechnung nicht stattfindet, kann Modul geschlossen werden
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            HelperModul.Agenten_Speak("Schlußbilanz", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        End If


    End Sub

    ''' <summary>
    ''' The keys must match those in Load, or the saved column widths are not restored.
    ''' </summary>
    Private Sub Schlußbilanz_erstellen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '***** Spaltenbreiten sichern ************

        Helper.SpaltenBreite_speichern_Tabelle("SchlussbilanzAktiv", LvAktiv)
        Helper.SpaltenBreite_speichern_Tabelle("SchlussbilanzPassiv", LvPassiv)
        Helper.SpaltenBreite_speichern_Tabelle("SchlussbilanzGuV", LvGuV)


        'Funktion zum entfernen eines Tabsobjektes von diesem Formular
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)

    End Sub
    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        '**** Festlegen der Formularfarben ******
        'Hintergrundanpassung bei Change Room
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Buchungen)

        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Buchungen)
        FIMANFarben.TitelAnpassung(lblTitelSicherheitscheck, FormArt.Buchungen)
        FIMANFarben.TitelAnpassung(lblTitelSicherheitscheck1, FormArt.Buchungen)

        FIMANFarben.TitelAnpassung(lblTitelVorgaben, FormArt.Buchungen)
        FIMANFarben.TitelAnpassung(lblTitelVorgaben2, FormArt.Buchungen)

        'Change Room Modus berücksichtigen
        TabPage1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Buchungen)
        TabPage2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Buchungen)
        TabPage3.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Buchungen)


        'ListViews anpassen
        FIMANFarben.ListViewAnpassung(LvAktiv, False, FormArt.Buchungen, False, False, FormName.Keine)
        FIMANFarben.ListViewAnpassung(LvPassiv, False, FormArt.Buchungen, False, False, FormName.Keine)
        FIMANFarben.ListViewAnpassung(LvGuV, False, FormArt.Buchungen, False, False, FormName.Keine)

        FIMANFarben.ButtonAnpassung(btnAbschlussDurchfuehren, FormArt.Buchungen, False)
        FIMANFarben.ButtonAnpassung(btnFertig, FormArt.Buchungen, False)
        FIMANFarben.ButtonAnpassung(btnSicherheitscheckZurueck, FormArt.Buchungen, False)
        FIMANFarben.ButtonAnpassung(btnVorgabenWeiter, FormArt.Buchungen, False)
        FIMANFarben.ButtonAnpassung(btnVorgabenWeiter2, FormArt.Buchungen, False)
        FIMANFarben.ButtonAnpassung(btnVorgabenZurueck, FormArt.Buchungen, False)

        ' Bild1 has a yellow background, so its labels are set to black after the general font
        ' pass.
        Bezeichnung4.ForeColor = Color.Black
        Bezeichnung5.ForeColor = Color.Black

    End Sub

    Private Sub Schlußbilanz_erstellen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '    *** TABCONTROL STEUERUNG FORMS *****

        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        ' This is paired with OKOFF at the end of Load, after the progress display is switched
        ' off.
        HelperModul.OKON()

        Info_Zeile("INFO", My.Resources.SpracheRessource.strSchlussbilanzWurdeAufgerufen, "", False)
        '******************************************************
        'Position der Ansichten
        If GInt_AbSchluss = 0 Then
            panStart.Left = 0
            panStart.Top = 0

            panVorgaben.Left = 0
            panVorgaben.Top = 0

            panInfo.Left = 0
            panInfo.Top = 0

            panStart.Visible = True

            Me.Width = 734
            Me.Height = 543

        Else
            panStart.Visible = False

            Me.Width = 734
            Me.Height = 543

        End If

        SSTab1.SelectedIndex = 0

        Me.Text = "Schlußbilanz " & GStr_BuchungsJahr

        'GuV- und SBK-Konten aus dem Kontenplan darstellen
        If GInt_AbSchluss = 0 Then
            KontoDB = FIBU_Modul.KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)
            If Not IsNothing(KontoDB) Then
                ' This walks classes 0 to 9 and rows 0 to 330. Progress is 100 * class / 9; for
                ' example, class 3 gives CInt(33.3) = 33 and class 9 gives 100.
                For l_klassen = 0 To 9
                    FortschrittsAnzeige(CInt(100 * l_klassen / 9))
                    For l_zeile = 0 To 330
                        ' An empty cell is logged as a warning and skipped, so one unreadable
                        ' account does not stop the list.
                        If Not IsNothing(KontoDB(l_zeile, l_klassen)) Then
                            'Konto belegt
                            If KontoDB(l_zeile, l_klassen).Konto_belegt = 1 Then
                                'Eintragung in der ComboBox
                                Me.cboGuV.Items.Add(FIBU_Modul.Kontoanzeige(l_zeile, l_klassen))
                                ' Both combo boxes get the same list: every account with
                                ' Konto_belegt = 1, in class-then-row order.
                                Me.cboSBK.Items.Add(FIBU_Modul.Kontoanzeige(l_zeile, l_klassen))
                            End If
                        Else
                            HelperModul.Info_Zeile("Warning", "Das Konto (Zeile:" & l_zeile.ToString & " / Klasse:" & l_klassen.ToString & " ) kann nicht gelesen werden.", "", False)

                        End If
                    Next
                Next
            Else


            End If

            Text1.Enabled = True

        End If
        ' KontoDB is loaded above only when GInt_AbSchluss = 0. Otherwise these two lines read
        ' whatever KontoDB already holds.
        cboGuV.Text = KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer
        cboSBK.Text = KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer

        ' After a finished closing, the wizard panels are skipped and the balance view opens on
        ' the asset side.
        If GInt_AbSchluss = 1 Then
            Me.PanBilanz.Visible = True
            PanBilanz.BringToFront()

            SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
            SBK_Ansicht(0)
            Bild_Anzeigen(0)

        End If


        ' These keys are the same ones used when the widths are saved in FormClosing.
        Helper.SpaltenBreite_laden_Tabelle("SchlussbilanzAktiv", LvAktiv)
        Helper.SpaltenBreite_laden_Tabelle("SchlussbilanzPassiv", LvPassiv)
        Helper.SpaltenBreite_laden_Tabelle("SchlussbilanzGuV", LvGuV)

        '***Buttons anzeigen
        buttons_form()

        '*** Hilfeart festlegen
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Jahresabschluss")

        HelperModul.FortschrittsAnzeigeOff()
        HelperModul.OKOFF()
    End Sub
    Public Sub Hilfe_Assistent()
        '*****************
        'Assistent starten

        Dim Hilfe_Assistent_Frm As New AssistentAllgemein
        Hilfe_Assistent_Frm.ModulName = "Assistent für 'Schlußbilanz'"
        Hilfe_Assistent_Frm.ModulVerwendung = "'Schlußbilanz' verwenden"
        Hilfe_Assistent_Frm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Schlußbilanz'"
        Hilfe_Assistent_Frm.Info = "In diesem Modul wird die Schlußbilanz erstellt. Sie können danach keine Buchungen mehr durchführen."
        Hilfe_Assistent_Frm.OfflineHilfe = "OFFLINE_HILFE_Jahresabschluss"
        Hilfe_Assistent_Frm.Show()
        Hilfe_Assistent_Frm.BringToFront()

    End Sub
    Private Sub roCommand3_Click(sender As Object, e As EventArgs) Handles btnVorgabenZurueck.Click

        panVorgaben.Visible = False
        panStart.Visible = True
        panStart.BringToFront()
    End Sub

    ''' <summary>
    ''' This button depends on the program-wide GBoo_Berechnung_läuft, not on this form's
    ''' MBoo_Berechnung_laeuft.
    ''' </summary>
    Private Sub roCommand2_Click(sender As Object, e As EventArgs) Handles btnVorgabenWeiter2.Click

        panVorgaben.Visible = False
        panInfo.Visible = True
        panInfo.BringToFront()

        'Ausgrauen wenn eine Berechnung läuft
        If GBoo_Berechnung_läuft = False Then
            btnAbschlussDurchfuehren.Enabled = True
        Else

            btnAbschlussDurchfuehren.Enabled = False
            HelperModul.Agenten_Speak(My.Resources.SpracheRessource.strBerechnungen, My.Resources.SpracheRessource.strAgentenSpeak2, True, True, AgentenSpeakIcons.Info)
        End If

    End Sub

    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles btnVorgabenWeiter.Click

        panStart.Visible = False
        panVorgaben.Visible = True
        panVorgaben.BringToFront()
    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnSicherheitscheckZurueck.Click
        panInfo.Visible = False
        panVorgaben.Visible = True
        panVorgaben.BringToFront()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbschlussDurchfuehren.Click
        befehl5_Click()
    End Sub
    ''' <summary>
    ''' The closing runs only after three Yes answers in a row. Any No leaves everything unchanged
    ''' and writes nothing to the protocol.
    ''' </summary>
    Public Sub befehl5_Click()
        '''''''Abschluß durchführen


        Dim wert As Integer
        'Sicherheitsscheck 1 **
        wert = MsgBox(My.Resources.SpracheRessource.strSBKSicherheitscheck1, vbYesNo, My.Resources.SpracheRessource.strJahresabschluss)
        If wert = vbYes Then
            'Sicherheitscheck 2 **
            wert = MsgBox(My.Resources.SpracheRessource.strSBKSicherheitscheck2, vbYesNo, My.Resources.SpracheRessource.strJahresabschluss)
            If wert = vbYes Then
                'Sicherheitscheck 3 ***
                wert = MsgBox(My.Resources.SpracheRessource.strSBKSicherheitscheck3, vbYesNo, My.Resources.SpracheRessource.strJahresabschluss)
                If wert = vbYes Then

                    ' Modul_beenden refuses to close the form while this flag is True. It is
                    ' cleared only at the end of this block, or earlier by SBK_Ansicht.
                    MBoo_Berechnung_laeuft = True
                    HelperModul.OKON()

                    'BuchhaltungsModul beenden
                    Protokoll_SBK(My.Resources.SpracheRessource.strBuchenModulSchliessen)
                    ' The booking input, account statement and balance list are closed before any
                    ' closing posting runs, and each step is logged first.
                    Buchen_Eingabe.Close()

                    Protokoll_SBK(My.Resources.SpracheRessource.strKontoauszugSchliessen)
                    KontoAuszug_schliessen()

                    'Saldenliste beenden
                    Protokoll_SBK(My.Resources.SpracheRessource.strSaldenlisteSchliessen)
                    Saldenliste_Anzeige.Close()

                    panInfo.Visible = False
                    PanProtokol.Visible = True

                    'Protokoll
                    Dim kontoGuV As String = cboGuV.Text
                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKProtokoll1)
                    ' If Kontopruefen accepts the typed entry, the number is taken from the
                    ' account at GInt_Konto_Suche_Zeile / GInt_Konto_Suche_Klasse. Otherwise the
                    ' system profit-and-loss account is used without asking, and the protocol line
                    ' below records which number was chosen.
                    If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, kontoGuV) Then
                        MStr_Konto_GuV = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer
                    Else
                        MStr_Konto_GuV = KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer

                    End If
                    Protokoll_SBK(My.Resources.SpracheRessource.strGuVKonto & ": " & MStr_Konto_GuV)

                    'Protokoll
                    Dim kontoSBK As String = cboSBK.Text
                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKProtokoll2)
                    ' The closing-balance account follows the same rule: an entry that is not
                    ' accepted falls back to the system account at GInt_Koordinaten_SBK1 /
                    ' GInt_Koordinaten_SBK2.
                    If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, kontoSBK) Then
                        MStr_Konto_SBK = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer
                    Else
                        MStr_Konto_SBK = KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer

                    End If

                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKKonto & ": " & MStr_Konto_SBK)


                    'Kennzahlen ermitteln
                    Protokoll_SBK(My.Resources.SpracheRessource.strKennzahlenErmitteln)
                    FIBU_Modul.Kennzahlen_Ermitteln(GStr_BuchungsJahr, 0, GSQLServer)

                    'Jahresabschluß
                    Protokoll_SBK(My.Resources.SpracheRessource.strJahresabschlussDurchfuehren)
                    SBK_Modul.SBK_Abschluss(MStr_Konto_GuV, MStr_Konto_SBK)

                    'Buchungsjahr in der Datenbank updaten
                    GInt_AbSchluss = 1

                    Protokoll_SBK(My.Resources.SpracheRessource.strBuchungsjahrSichern)
                    FIBU_Modul.BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, GSQLServer)

                    'Saldenliste neu berechnen
                    Protokoll_SBK(My.Resources.SpracheRessource.strSaldenlisteNeuBerechnen)
                    FIBU_Modul.SaldenListe_berechnen(GStr_BuchungsJahr, GSQLServer)

                    'Der Button soll für andere Änderungen nicht mehr aktiviert werden
                    buttons_form()

                    'BuchhaltungsModul beenden
                    Buchen_Eingabe.Close()

                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKDarstellen)
                    ' The closing balance is read again, now from the closing bookings.
                    SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
                    ' SBK_Ansicht sets MBoo_Berechnung_laeuft back to False when it returns, so
                    ' from here on Modul_beenden can close the form even though this block has not
                    ' reached its end.
                    SBK_Ansicht(0)
                    ' Bild_Anzeigen fills views only when GInt_AbSchluss = 1, which is set above.
                    ' It makes the total labels visible again and then refills the asset side, so
                    ' that list is built twice.
                    Bild_Anzeigen(0)

                    'Neue Buttons darstellen
                    Protokoll_SBK(My.Resources.SpracheRessource.strNeuesMenueDarstellen)


                    btnFertig.Enabled = True

                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKProtokoll3)
                    Protokoll_SBK(My.Resources.SpracheRessource.strSBKProtokoll4)

                    HelperModul.OKOFF()
                    MBoo_Berechnung_laeuft = False

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' LInt_NR picks the side: 0 assets, 1 liabilities, 2 profit and loss. This matches the tab
    ''' order of SSTab1 and the cases in Drucken. Rows are read from T_SBK_BILANZ(1..AnzahlKonten,
    ''' LInt_NR).
    ''' </summary>
    Private Sub SBK_Ansicht(ByVal LInt_NR As Integer)
        '*******************************
        'Ansicht der SBK-Bestandteile
        'beim Öffnen
        'bei einer Tasterabfrage ->wechselndes Auswerten
        Dim i As Integer
        Dim typSummen_T As FIBU_Modul.TYPE_DEF_TAGESWERTE
        MBoo_Berechnung_laeuft = True
        'für die Aktiv- Passiv- EErtragskonten wird die SBK dargestellt
        SSTab1.Visible = True


        Select Case LInt_NR
            Case 2
                lblTitelSicherheitscheck.Text = My.Resources.SpracheRessource.strGewinnUndVerlustrechnung
            Case 0
                lblTitelSicherheitscheck.Text = My.Resources.SpracheRessource.strAKTIVSeite
            Case 1
                lblTitelSicherheitscheck.Text = My.Resources.SpracheRessource.strPASSIVSeite
        End Select

        ' If SBK_ermitteln returns 0, the loop below does not run and the list is only cleared.
        Dim AnzahlKonten As Integer = SBK_Modul.SBK_ermitteln(LInt_NR)


        Select Case LInt_NR
            Case 0
                LvAktiv.Items.Clear()
                For i = 1 To AnzahlKonten
                    Dim TmpL As New ListViewItem(T_SBK_BILANZ(i, LInt_NR).Nummer)
                    If T_SBK_BILANZ(i, LInt_NR).soll < T_SBK_BILANZ(i, LInt_NR).haben Then
                        ' Amounts are shown without sign because of Math.Abs, with two decimals.
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    Else
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    End If
                    TmpL.ToolTipText = T_SBK_BILANZ(i, LInt_NR).Nummer
                    LvAktiv.Items.Add(TmpL)
                Next
            Case 1
                LvPassiv.Items.Clear()
                For i = 1 To AnzahlKonten
                    Dim TmpL As New ListViewItem(T_SBK_BILANZ(i, LInt_NR).Nummer)
                    If T_SBK_BILANZ(i, LInt_NR).soll < T_SBK_BILANZ(i, LInt_NR).haben Then
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    Else
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    End If
                    TmpL.ToolTipText = T_SBK_BILANZ(i, LInt_NR).Nummer
                    LvPassiv.Items.Add(TmpL)
                Next
            Case 2
                LvGuV.Items.Clear()
                For i = 1 To AnzahlKonten
                    Dim TmpL As New ListViewItem(T_SBK_BILANZ(i, LInt_NR).Nummer)
                    If T_SBK_BILANZ(i, LInt_NR).soll < T_SBK_BILANZ(i, LInt_NR).haben Then
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    Else
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).soll), ZAHLFORMAT_ART.Standard, False, True, 2))
                        TmpL.SubItems.Add(Helper.Zahlformat(Math.Abs(T_SBK_BILANZ(i, LInt_NR).haben), ZAHLFORMAT_ART.Standard, False, True, 2))
                    End If
                    TmpL.ToolTipText = T_SBK_BILANZ(i, LInt_NR).Nummer
                    LvGuV.Items.Add(TmpL)
                Next
        End Select
        '******
        'Summen in T_Tageswerte ermitteln
        ' The sums are those of the T account shown: the SBK (assets in soll, liabilities in haben)
        ' on both balance sides, the profit-and-loss account on its own side.
        For Each LInt_Seite As Integer In If(LInt_NR = 2, {2}, {0, 1})
            For i = 1 To SBK_Modul.SBK_ermitteln(LInt_Seite)
                typSummen_T.SOLL = typSummen_T.SOLL + T_SBK_BILANZ(i, LInt_Seite).soll
                typSummen_T.HABEN = typSummen_T.HABEN + T_SBK_BILANZ(i, LInt_Seite).haben
            Next
        Next
        'Bezeichnung, bzw. Summen anzeigen
        Bezeichnung2.Text = Helper.Zahlformat(Math.Abs(typSummen_T.SOLL), ZAHLFORMAT_ART.Standard, True, True, 2)
        Bezeichnung3.Text = Helper.Zahlformat(Math.Abs(typSummen_T.HABEN), ZAHLFORMAT_ART.Standard, True, True, 2)
        ' Only the larger side's difference is shown. For example, Soll 1200 and Haben 900 show
        ' 300 in Bezeichnung7 and hide Bezeichnung8. On equal sums, Bezeichnung8 shows 0.
        If Math.Abs(typSummen_T.SOLL) > Math.Abs(typSummen_T.HABEN) Then
            Bezeichnung7.Text = Helper.Zahlformat(Math.Abs(typSummen_T.SOLL) - Math.Abs(typSummen_T.HABEN), ZAHLFORMAT_ART.Standard, False, True, 2)
            ' A label hidden here becomes visible again only through buttons_setzen(True).
            Bezeichnung8.Visible = False
        Else
            Bezeichnung8.Text = Helper.Zahlformat(Math.Abs(typSummen_T.HABEN) - Math.Abs(typSummen_T.SOLL), ZAHLFORMAT_ART.Standard, False, True, 2)
            Bezeichnung7.Visible = False
        End If
        MBoo_Berechnung_laeuft = False

    End Sub
    ''' <summary>
    ''' This stores the chosen view and fills it only when the year is closed. Before that, it has
    ''' no visible effect.
    ''' </summary>
    Public Sub Bild_Anzeigen(ByVal LInt_Art As Integer)
        'anzuzeigendes Bild übergeben
        MInt_Ansicht = LInt_Art

        If GInt_AbSchluss = 1 Then
            buttons_setzen(True)
            SBK_Ansicht(MInt_Ansicht)


        End If

    End Sub
    Private Sub buttons_form()
        'Buttons anpassen
        'nur wenn kein Abschluß gemacht worden ist.
        If GInt_AbSchluss = 1 Then
        Else
        End If
    End Sub
    ''' <summary>
    ''' True shows the total labels and hides the text input and checkbox. False shows the text
    ''' input. Bild1 stays hidden either way.
    ''' </summary>
    Private Sub buttons_setzen(ByVal LBoo_Anzeige As Boolean)
        '**
        'Sichtbarkeit der Buttons festlegen
        'je nach Modul
        If LBoo_Anzeige = True Then
            '**** Bild anzeigen
            kontroll1.Visible = False
            Bezeichnung2.Visible = True
            Bezeichnung3.Visible = True
            lblTitelSicherheitscheck.Visible = True
            Bezeichnung7.Visible = True
            Bezeichnung8.Visible = True

            Text1.Visible = False
            Bild1.Visible = False
        Else
            '*** Textvorgaben
            Bezeichnung2.Visible = False
            Bezeichnung3.Visible = False
            lblTitelSicherheitscheck.Visible = False
            Bezeichnung7.Visible = False
            Bezeichnung8.Visible = False
            Bild1.Visible = False
            Text1.Visible = True
        End If
    End Sub


    Public Sub Offline_Hilfe_anzeigen()
        '*******************************
        '* Hilfe anzeigen
        '**
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Jahresabschluss")


    End Sub
    ''' <summary>
    ''' The case numbers follow the tab index, so each case prints the list of the visible tab. A
    ''' new PrintListView is built for each print from the current settings.
    ''' </summary>
    Public Sub Drucken()
        '****
        'Modulbezogener Druck
        'Art des Druckes: Unterschiedlich!

        Select Case SSTab1.SelectedIndex

            Case 0 'Aktivseite

                Einstellungen_Drucker.Ueberschrift = My.Resources.SpracheRessource.strSchlussbilanzAktiv
                Einstellungen_Drucker.Landscape = True
                Einstellungen_Drucker.Farbe = Color.LightBlue
                Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.autom

                Einstellungen_Drucker.ShowDialog()

                'Ok vorhanden für Druck
                HelperModul.OKON()

                PrintListView = New PrintListView(LvAktiv)

                PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
                PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
                PrintListView.Landscape = Einstellungen_Drucker.Landscape
                PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
                PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
                'Drucken
                PrintListView.Preview(Einstellungen_Drucker.Drucker)

                'Ok nicht vorhanden für Neueingabe
                HelperModul.OKOFF()

            Case 1 'Passivseite

                Einstellungen_Drucker.Ueberschrift = My.Resources.SpracheRessource.strSchlussbilanzPassiv
                Einstellungen_Drucker.Landscape = True
                Einstellungen_Drucker.Farbe = Color.LightBlue
                Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.autom

                Einstellungen_Drucker.ShowDialog()

                'Ok vorhanden für Druck
                HelperModul.OKON()

                PrintListView = New PrintListView(LvPassiv)

                PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
                PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
                PrintListView.Landscape = Einstellungen_Drucker.Landscape
                PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
                PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
                'Drucken
                PrintListView.Preview(Einstellungen_Drucker.Drucker)

                'Ok nicht vorhanden für Neueingabe
                HelperModul.OKOFF()

            Case 2 'Gewinn- und Verlustrechnung

                Einstellungen_Drucker.Ueberschrift = My.Resources.SpracheRessource.strSchlussbilanzGuV
                Einstellungen_Drucker.Landscape = True
                Einstellungen_Drucker.Farbe = Color.LightBlue
                Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.autom

                Einstellungen_Drucker.ShowDialog()

                'Ok vorhanden für Druck
                HelperModul.OKON()

                PrintListView = New PrintListView(LvGuV)

                PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
                PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
                PrintListView.Landscape = Einstellungen_Drucker.Landscape
                PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
                PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
                'Drucken
                PrintListView.Preview(Einstellungen_Drucker.Drucker)

                'Ok nicht vorhanden für Neueingabe
                HelperModul.OKOFF()


        End Select
    End Sub

    Private Sub TaskItem6_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub

    Private Sub TaskItem4_Click(sender As Object, e As EventArgs)
        '*** Im Einstiegsbild: Abschlußbuchungen durchführen
        If GInt_AbSchluss = 0 Then
            befehl5_Click()
        End If
    End Sub

    Private Sub TaskItem3_Click(sender As Object, e As EventArgs)
        '**
        'Steuersätze vorhanden?
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If Zugriffe_Modul.T_Code(GInt_ZugangsBerechtigungs_Code_Nr).STEUERSÄTZE = True Then
                Kein_Zugriff()
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    Private Sub TaskItem2_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("saldenliste")
    End Sub

    Private Sub TaskItem1_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("journal")

    End Sub

    Private Sub btnFertig_Click(sender As Object, e As EventArgs) Handles btnFertig.Click

        '*** Aktiv Bilanzseite anzeigen

        PanBilanz.Visible = True
        PanBilanz.BringToFront()

    End Sub
    ''' <summary>
    ''' Selecting the newest line scrolls the list to it. Refresh repaints at once, so each step
    ''' shows while the following long calls still block the form.
    ''' </summary>
    Public Sub Protokoll_SBK(LStr_Text As String)

        Me.ListBox1.Items.Add(LStr_Text)
        Me.ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        Me.ListBox1.Refresh()
    End Sub


    ''' <summary>
    ''' The tab index is passed straight through as LInt_NR, so the order of TabPage1..3 must stay
    ''' assets, liabilities, profit and loss.
    ''' </summary>
    Private Sub SSTab1_Click(sender As Object, e As EventArgs) Handles SSTab1.Click
        SBK_Ansicht(SSTab1.SelectedIndex)

    End Sub


    '**********************************************
    Public Sub New()
        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' This must come after InitializeComponent, because it works on the controls created
        ' there.
        FarbenFestlegen()

    End Sub

End Class
