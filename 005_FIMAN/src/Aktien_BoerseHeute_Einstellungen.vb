Imports FIMANHelper
Imports ObteNix
Imports FIMANFassade
Imports FIMANKonstante

''' <summary>
''' Settings form for the "Börse heute" view. The watch lists are held in
''' GKla_IntradayKurse_Favoriten_Inhalt(slot, category) with their counts in
''' GInt_IntradayKurse_Favoriten_Anzahl(category). This form uses category 0 for the index list, 1
''' for favourites, 3 for mini charts, 4 for single values and 5 for steles. Slots are 1-based.
''' </summary>
Public Class Aktien_BoerseHeute_Einstellungen
    ''' <summary>
    ''' Last text typed into the search box Text7.
    ''' </summary>
    Dim MStr_Aktien_Suche As String
    ''' <summary>
    ''' While True, clicks and selection changes on LbAktien and cboMarkt are ignored. This keeps
    ''' loading and searching from switching the add source or resetting the buttons.
    ''' </summary>
    Dim MBoo_Aktie_suchen As Boolean
    ''' <summary>
    ''' Result of Intraday_Listen_laden. Load treats 2 as loaded, 1 as file blocked and 0 as not
    ''' readable. Changes are only written back when it is 2.
    ''' </summary>
    Dim MInt_Intraday_Listen_laden_geladen As Integer
    ''' <summary>
    ''' Source for the add buttons: 1 means the stock selected in LbAktien, 2 means every stock of
    ''' the segment in cboMarkt. With 0 the add buttons do nothing.
    ''' </summary>
    Dim MInt_Auswahl_Art As Integer = 0

    Private Sub AktienKurse_EinzelEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same key as Fenster_Koordinaten_laden in Load, so the window reopens where it
        ' was closed.
        Fenster_Koordinaten_speichern("BoerseHeuteEinstellungen", Me)
    End Sub

    Public Sub CreateSuchenTextBox()
        Dim LInt_Hoehe As Integer
        Dim LInt_IniPosi As Integer = 5376

        LInt_Hoehe = LInt_IniPosi + 1

    End Sub

    ''' <summary>
    ''' Applies the shared Verwaltung styling to the form, buttons, list boxes and ribbon. It runs
    ''' from New after InitializeComponent, because it needs the controls to exist.
    ''' </summary>
    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        HintergrundAnpassungForm(Me, FormArt.Verwaltung)
        SchriftanpassungenComboBoxen(Me, FormArt.Verwaltung)
        SchriftanpassungenLabel(Me, FormArt.Verwaltung)
        ButtonAnpassung(Command6, FormArt.Verwaltung, False)
        ButtonAnpassung(btnFavoritenHinzufuegen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnFavoritenHoch, FormArt.Verwaltung, True)
        ButtonAnpassung(btnFavoritenLoeschen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnFavoritenRunter, FormArt.Verwaltung, True)
        ButtonAnpassung(btnIndexListeHinzufuegen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnIndexListeHoch, FormArt.Verwaltung, True)
        ButtonAnpassung(btnIndexListeLoeschen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnIndexListeRunter, FormArt.Verwaltung, True)
        ButtonAnpassung(btnMiniChartsHinzufuegen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnMiniChartsHoch, FormArt.Verwaltung, True)
        ButtonAnpassung(btnMiniChartsLoeschen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnMiniChartsRunter, FormArt.Verwaltung, True)
        ButtonAnpassung(btnEinzelWertHinzufuegen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnEinzelWertHoch, FormArt.Verwaltung, True)
        ButtonAnpassung(btnEinzelWertLoeschen, FormArt.Verwaltung, True)
        ButtonAnpassung(btnEinzelWertRunter, FormArt.Verwaltung, True)
        ButtonAnpassung(btnStelenWertAdd, FormArt.Verwaltung, True)
        ButtonAnpassung(btnStelenWertDelete, FormArt.Verwaltung, True)
        ButtonAnpassung(btnStelenWertHoch, FormArt.Verwaltung, True)
        ButtonAnpassung(btnStelenWertRunter, FormArt.Verwaltung, True)
        SchriftanpassungenLabel(Me, FormArt.Verwaltung)
        SchriftanpassungenComboBoxen(Me, FormArt.Verwaltung)
        ListBoxAnpassung(lbIndexliste, True, FormArt.Verwaltung, BorderStyle.None, FormName.BoerseHeute)
        ListBoxAnpassung(LbAktien, True, FormArt.Verwaltung, BorderStyle.None, FormName.BoerseHeute)
        ListBoxAnpassung(lbFavoritenliste, True, FormArt.Verwaltung, BorderStyle.None, FormName.BoerseHeute)
        ListBoxAnpassung(lbMiniCharts, True, FormArt.Verwaltung, BorderStyle.None, FormName.BoerseHeute)
        ListBoxAnpassung(lbEinzelwerte, True, FormArt.Verwaltung, BorderStyle.None, FormName.BoerseHeute)
        RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    Private Sub AktienKurse_EinzelEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Realexpre As Exception   'für die Fehlerausgabe

        Try
            ' Falls back to 776 x 810, tall enough for the list buttons (Mini Charts hinzufügen) at
            ' the bottom, when no stored coordinates exist. A failure here is only reported, and
            ' loading goes on.
            Fenster_Koordinaten_laden("BoerseHeuteEinstellungen", Me, 776, 810)
            Opacity = Opacity_auslesen()
        Catch Realexpre
            Fehler.Anzeige("ERROR", "KOORD_AktienKurse_EinzelEinstellungen", Realexpre, Realexpre.Message, True, True, False)
        End Try

        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strBoerseHeuteEinstellungen)

        Schriftanpassung(LbAktien, FormName.BoerseHeute)
        Schriftanpassung(lbIndexliste, FormName.BoerseHeute)
        Schriftanpassung(lbFavoritenliste, FormName.BoerseHeute)
        Schriftanpassung(lbMiniCharts, FormName.BoerseHeute)

        Info_Zeile("DEBUG", "--- Einstellungen wurde aufgerufen ---", "", False)

        ' Suppresses the LbAktien and cboMarkt handlers while both lists are filled, so filling
        ' them does not set MInt_Auswahl_Art.
        MBoo_Aktie_suchen = True

        MInt_Intraday_Listen_laden_geladen = Intraday_Listen_laden()

        Liste_füllen_AKTIEN()
        Markt_auflisten()

        ' The watch lists are shown only when the file was read. For 1 and 0, the user is told
        ' which file could not be loaded.
        If MInt_Intraday_Listen_laden_geladen = 2 Then
            Listen_auflisten()
        ElseIf MInt_Intraday_Listen_laden_geladen = 1 Then
            Agenten_Speak("'Börse heute-Liste'", "Konnte die Liste für 'Börse heute' nicht laden. Datei wird blockiert: " & BOERSE_FAVORITEN(), True, True, AgentenSpeakIcons.Info)
        ElseIf MInt_Intraday_Listen_laden_geladen = 0 Then
            Agenten_Speak("'Börse heute-Liste'", "Konnte die Liste für 'Börse heute' nicht laden. Bitte Datei prüfen: " & BOERSE_FAVORITEN(), True, True, AgentenSpeakIcons.Info)
        End If

        ' From here on, user clicks in LbAktien and cboMarkt are handled again.
        MBoo_Aktie_suchen = False

        CreateSuchenTextBox()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_BoerseHeute")
    End Sub

    Private Sub Markt_auflisten()

        cboMarkt.Items.Clear()

        Dim List As List(Of FIMANAktienMarkt) = Aktien_Modul.AktienMärkte_laden()


        ' A market without a name still gets an empty entry, so the combo box keeps one entry per
        ' loaded market.
        For Each Aktienmarkt As FIMANAktienMarkt In List
            If Aktienmarkt.Name <> "" Then
                cboMarkt.Items.Add(Aktienmarkt.Name)
            Else
                cboMarkt.Items.Add("")
            End If
        Next


    End Sub

    ''' <summary>
    ''' Fills LbAktien from the stock database, opening it first when Aktien_Modul has not done so.
    ''' Errors are reported and swallowed, so Listen_auflisten and OKOFF still run.
    ''' </summary>
    Private Sub Liste_füllen_AKTIEN()
        OKON()
        Try


            If Aktien_Modul.GBoo_Aktien_Anzeige = False Then
                Info_Zeile("DEBUG", "--- Aktien_BoerseHeute_Einstellungen:AKTIEN_Datenbank_oeffnen/Liste_füllen_AKTIEN ---", "", False)
                GSQLServer = Aktien_Modul.AKTIEN_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.AktienKurse_verwalten4, False)
            End If

            CreateDataTable_AKTIEN()


        Catch Realexpre As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIEN", Realexpre, Realexpre.Message, True, True, False)
        End Try

        Listen_auflisten()

        OKOFF()
    End Sub

    Public Sub CreateDataTable_AKTIEN()

        FIMANAktienName.CreateDataTable_AKTIEN(LbAktien, GSQLServer, GMandant)


    End Sub

    Public Sub CreateDataTable_AKTIEN(LStr_SQL As String)
        FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL, LbAktien, GSQLServer, GMandant)

    End Sub

    ''' <summary>
    ''' Selecting an entry in a watch list hides its add button and shows delete and move.
    ''' ButtonsSetzen switches back once a source is chosen.
    ''' </summary>
    Private Sub List1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbIndexliste.Click
        btnIndexListeLoeschen.Visible = True
        btnIndexListeHinzufuegen.Visible = False
        btnIndexListeHoch.Visible = True
        btnIndexListeRunter.Visible = True
    End Sub

    Private Sub List2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFavoritenliste.Click
        btnFavoritenHinzufuegen.Visible = False
        btnFavoritenLoeschen.Visible = True
        btnFavoritenHoch.Visible = True
        btnFavoritenRunter.Visible = True
    End Sub

    Private Sub List4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbMiniCharts.Click
        btnMiniChartsHinzufuegen.Visible = False
        btnMiniChartsLoeschen.Visible = True
        btnMiniChartsHoch.Visible = True
        btnMiniChartsRunter.Visible = True
    End Sub

    ''' <summary>
    ''' Resets every list to the "add" state: only the add buttons visible, delete and move hidden.
    ''' It is called whenever a new source is picked in LbAktien or cboMarkt.
    ''' </summary>
    Public Sub ButtonsSetzen()
        btnIndexListeHinzufuegen.Visible = True
        btnFavoritenHinzufuegen.Visible = True
        btnMiniChartsHinzufuegen.Visible = True
        btnEinzelWertHinzufuegen.Visible = True
        btnStelenWertAdd.Visible = True

        btnIndexListeLoeschen.Visible = False
        btnFavoritenLoeschen.Visible = False
        btnMiniChartsLoeschen.Visible = False
        btnEinzelWertLoeschen.Visible = False
        btnStelenWertDelete.Visible = False

        btnIndexListeHoch.Visible = False
        btnIndexListeRunter.Visible = False
        btnFavoritenHoch.Visible = False
        btnFavoritenRunter.Visible = False
        btnStelenWertRunter.Visible = False
        btnMiniChartsHoch.Visible = False
        btnMiniChartsRunter.Visible = False
        btnEinzelWertHoch.Visible = False
        btnEinzelWertRunter.Visible = False
        btnStelenWertHoch.Visible = False

    End Sub

    Private Sub DBList1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbAktien.Click

        If MBoo_Aktie_suchen = True Then
            Exit Sub
        End If

        ButtonsSetzen()
        ' The next add takes the single stock currently shown as LbAktien.Text.
        MInt_Auswahl_Art = 1



    End Sub

    Private Sub roCommand4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndexListeLoeschen.Click
        Dim LInt_aendern As Integer

        ' The list box index is 0-based and the slots are 1-based, so the first entry is slot 1.
        LInt_aendern = lbIndexliste.SelectedIndex + 1

        WerteLoeschen(LInt_aendern, 0)


    End Sub

    Private Sub roCommand1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndexListeHinzufuegen.Click

        Select Case MInt_Auswahl_Art
            Case 1
                ' Index list: category 0, at most 20 entries. A False result means the list is
                ' full or the add failed.
                If Favoriten_hinzufuegen(0, 20, 1) = False Then
                    Exit Sub
                End If
            Case 2
                If MarktFavoriten_hinzufuegen(0, 20, GSQLServer) = False Then
                    Exit Sub
                End If
        End Select



    End Sub

    Private Sub roCommand5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFavoritenLoeschen.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbFavoritenliste.SelectedIndex + 1

        WerteLoeschen(LInt_aendern, 1)


    End Sub

    Private Sub roCommand2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFavoritenHinzufuegen.Click

        Select Case MInt_Auswahl_Art
            Case 1
                ' Favourites take up to 100 entries; the other lists in this form take 20.
                If Favoriten_hinzufuegen(1, 100, 1) = False Then
                    Exit Sub
                End If
            Case 2
                If MarktFavoriten_hinzufuegen(1, 100, GSQLServer) = False Then
                    Exit Sub
                End If
        End Select



    End Sub

    ''' <summary>
    ''' Adds every stock of the segment named in cboMarkt.Text to category LInt_Kategorie. Each
    ''' single add is still capped by LInt_Maximum inside Favoriten_hinzufuegen, so a full list
    ''' simply stops taking entries.
    ''' </summary>
    Public Function MarktFavoriten_hinzufuegen(LInt_Kategorie As Integer, LInt_Maximum As Integer, LSQLServer As SQLDatenbank) As Boolean

        MarktFavoriten_hinzufuegen = False

        'Das Segment mit der Aktie suchen
        Info_Zeile("Info", "suche Marktsegment " & cboMarkt.Text, "", False)

        Try
            Dim List As List(Of FIMANAktienName) = FIMANAktienName.ReadListeSegment(cboMarkt.Text, LSQLServer, GMandant)

            If List.Count > 0 Then
                For Each Aktienname As FIMANAktienName In List
                    ' This loop guard reads the count of category 3 against 100, whatever
                    ' LInt_Kategorie is.
                    If GInt_IntradayKurse_Favoriten_Anzahl(3) < 100 Then
                        Favoriten_hinzufuegen(LInt_Kategorie, LInt_Maximum, 2, Aktienname)
                    End If
                Next
            End If

        Catch Realexpre As Exception
            Fehler.Anzeige("ERROR", "MarktFavoriten_hinzufuegen2", Realexpre, Realexpre.Message, True, True, False)
            MarktFavoriten_hinzufuegen = False
        End Try

    End Function

    ''' <summary>
    ''' Appends one stock to category LInt_Kategorie. It returns True once the entry is stored, and
    ''' False when the list is full or an error occurred. LInt_TextArt 1 takes the name from
    ''' LbAktien.Text; 2 takes it from AktienNameHinzufuegen.AKTIE, or "" when that is Nothing.
    ''' </summary>
    Public Function Favoriten_hinzufuegen(LInt_Kategorie As Integer, LInt_Maximum As Integer, LInt_TextArt As Integer, Optional ByVal AktienNameHinzufuegen As FIMANAktienName = Nothing) As Boolean

        Dim LStr_Text As String

        Favoriten_hinzufuegen = False
        ' The cap is checked before the increment. With a count of 19 and a maximum of 20, the
        ' count becomes 20 and the entry goes into slot 20; the next call returns False.
        If GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie) < LInt_Maximum Then
            Try
                LStr_Text = ""

                ' The count is raised first, so the count itself is the index of the new slot.
                GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie) += 1
                Select Case LInt_TextArt
                    Case 1
                        LStr_Text = LbAktien.Text
                    Case 2
                        If Not AktienNameHinzufuegen Is Nothing Then
                            LStr_Text = AktienNameHinzufuegen.AKTIE
                        Else
                            LStr_Text = ""
                        End If
                End Select

                ' A fresh KursWert is needed because the slot past the old end may be Nothing.
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie) = New KursWert

                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).AKTIE = LStr_Text

                Dim Aktien As New FIMANAktienName
                Aktien = Aktien_Modul.Aktienname_readAktie(LStr_Text, GSQLServer)
                ' When the name is not found in the stock table, the entry keeps only its AKTIE
                ' text and no WKN, ISIN, ticker or dates.
                If Aktien Is Nothing = False Then
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).NR_AKTIE = Aktien.NR
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).WKN = Aktien.WKN
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).ISIN = Aktien.ISIN
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).TICKER = Aktien.TICKER
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).AKTIENART = ConvertToInteger(Aktien.AKTIENART.ToString)
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).WAEHRUNG = Aktien.WAEHRUNG

                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).IntradayConsorsbank = Aktien.IntradayConsorsbank
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).IntradayYahoo = Aktien.IntradayYahoo
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).DATUM = Now
                    GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(LInt_Kategorie), LInt_Kategorie).DATUM_ALT = Now
                End If

                ' Writes back only a list that was loaded, so a blocked or unreadable file is not
                ' replaced with this partial state.
                If MInt_Intraday_Listen_laden_geladen = 2 Then
                    Intraday_Listen_speichern()
                End If

                'Liste aktualisieren
                Listen_auflisten()
                Favoriten_hinzufuegen = True

            Catch Realexpre As Exception
                Fehler.Anzeige("ERROR", "Favoriten_hinzufuegen", Realexpre, Realexpre.Message, True, True, False)
                Favoriten_hinzufuegen = False
            End Try
        End If


    End Function

    Private Sub roCommand3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim LStr_Text As String

        If GInt_IntradayKurse_Favoriten_Anzahl(2) < 1 Then

            GInt_IntradayKurse_Favoriten_Anzahl(2) += 1
            GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).AKTIE = LbAktien.Text


            LStr_Text = LbAktien.Text

            Dim Aktien As New FIMANAktienName
            Aktien = Aktien_Modul.Aktienname_readAktie(LStr_Text, GSQLServer)
            If Aktien Is Nothing = False Then
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).NR_AKTIE = Aktien.NR
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).WKN = Aktien.WKN
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).ISIN = Aktien.ISIN
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).TICKER = Aktien.TICKER
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).AKTIENART = ConvertToInteger(Aktien.AKTIENART.ToString)
                GKla_IntradayKurse_Favoriten_Inhalt(GInt_IntradayKurse_Favoriten_Anzahl(2), 2).WAEHRUNG = Aktien.WAEHRUNG
            End If

            If MInt_Intraday_Listen_laden_geladen = 2 Then
                Intraday_Listen_speichern()
            End If

            Listen_auflisten()
        End If
    End Sub

    Private Sub roCommand7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMiniChartsLoeschen.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbMiniCharts.SelectedIndex + 1

        WerteLoeschen(LInt_aendern, 3)

    End Sub

    Private Sub roCommand8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMiniChartsHinzufuegen.Click
        Select Case MInt_Auswahl_Art
            Case 1
                If Favoriten_hinzufuegen(3, 20, 1) = False Then
                    Exit Sub
                End If
            Case 2
                If MarktFavoriten_hinzufuegen(3, 20, GSQLServer) = False Then
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds all five list boxes from the arrays. Every slot from 1 to the count gets one line,
    ''' and empty or missing slots show as "". This keeps list box index i matched to slot i + 1,
    ''' which the delete and move buttons rely on.
    ''' </summary>
    Public Sub Listen_auflisten()

        Try
            Dim LInt_Satz_Anzahl As Integer

            lbIndexliste.Items.Clear()
            For LInt_Satz_Anzahl = 1 To GInt_IntradayKurse_Favoriten_Anzahl(0)
                If Not GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 0) Is Nothing Then
                    ' A VB string compared with Nothing treats Nothing as "", so an empty name
                    ' also goes to the Else branch.
                    If GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 0).AKTIE <> Nothing Then
                        lbIndexliste.Items.Add(GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 0).AKTIE)
                    Else
                        lbIndexliste.Items.Add("")
                    End If
                Else
                    lbIndexliste.Items.Add("")
                End If
            Next


            lbFavoritenliste.Items.Clear()
            For LInt_Satz_Anzahl = 1 To GInt_IntradayKurse_Favoriten_Anzahl(1)
                If Not GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 1) Is Nothing Then
                    If GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 1).AKTIE <> Nothing Then
                        lbFavoritenliste.Items.Add(GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 1).AKTIE)
                    Else
                        lbFavoritenliste.Items.Add("")
                    End If
                Else
                    lbFavoritenliste.Items.Add("")
                End If
            Next

            lbMiniCharts.Items.Clear()
            For LInt_Satz_Anzahl = 1 To GInt_IntradayKurse_Favoriten_Anzahl(3)
                If Not GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 3) Is Nothing Then
                    If GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 3).AKTIE <> Nothing Then
                        lbMiniCharts.Items.Add(GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 3).AKTIE)
                    Else
                        lbMiniCharts.Items.Add("")
                    End If
                Else
                    lbMiniCharts.Items.Add("")
                End If
            Next

            lbEinzelwerte.Items.Clear()
            For LInt_Satz_Anzahl = 1 To GInt_IntradayKurse_Favoriten_Anzahl(4)
                If Not GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 4) Is Nothing Then
                    If GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 4).AKTIE <> Nothing Then
                        lbEinzelwerte.Items.Add(GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 4).AKTIE)
                    Else
                        lbEinzelwerte.Items.Add("")
                    End If
                Else
                    lbEinzelwerte.Items.Add("")
                End If
            Next

            lbStelen.Items.Clear()
            For LInt_Satz_Anzahl = 1 To GInt_IntradayKurse_Favoriten_Anzahl(5)
                If Not GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 5) Is Nothing Then
                    If GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 5).AKTIE <> Nothing Then
                        lbStelen.Items.Add(GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, 5).AKTIE)
                    Else
                        lbStelen.Items.Add("")
                    End If
                Else
                    lbStelen.Items.Add("")
                End If
            Next

        Catch Realexpre As Exception
            Fehler.Anzeige("ERROR", "Listen_auflisten", Realexpre, Realexpre.Message, True, True, False)
        End Try


    End Sub


    Private Sub Zuweisungen_anzeigen()
        PanHilfe.Visible = False
        PanZuweisungen.Visible = True
        PanZuweisungen.BringToFront()

    End Sub

    Private Sub Text7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text7.GotFocus
        ' Entering the search box blocks the LbAktien and cboMarkt handlers while the result list
        ' is refilled.
        MBoo_Aktie_suchen = True
        Text7.SelectAll()

    End Sub

    Private Sub Text7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
        Dim LInt_Asc As Integer

        ' Cleared on every key, so the Enter call to DBList1_Click below is not ignored.
        MBoo_Aktie_suchen = False

        LInt_Asc = Asc(e.KeyChar)
        ' Only Enter (code 13) goes on. It picks the current LbAktien entry as the add source, as
        ' a click would.
        If LInt_Asc <> 13 Then
            Exit Sub
        End If

        DBList1_Click(sender, e)

    End Sub

    Private Sub Text7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text7.LostFocus

        MBoo_Aktie_suchen = False
    End Sub

    Private Sub Text7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text7.TextChanged
        Dim LStr_SQL As String = ""
        Dim LStr_INHALT As String

        ' Each change rebuilds LbAktien from a LIKE search over AKTIE, INFO, KENNNR, ISIN,
        ' TICKER2, SUCHNAME and TICKER. An empty text matches '%%', which returns all rows.
        MStr_Aktien_Suche = Text7.Text
        MBoo_Aktie_suchen = True

        ' Doubling single quotes keeps a typed quote inside the SQL string literal, for example
        ' O'Neil becomes O''Neil.
        Dim LStr_Suche As String = Replace(MStr_Aktien_Suche, "'", "''")

        LStr_INHALT = " (AKTIE like '%" & LStr_Suche & "%' or INFO like '%" & LStr_Suche & "%' or KENNNR like '%" & LStr_Suche & "%' or ISIN like '%" & LStr_Suche & "%' or TICKER2 like '%" & LStr_Suche & "%' or SUCHNAME like '%" & LStr_Suche & "%' or TICKER like '%" & LStr_Suche & "%') "
        LStr_SQL = "Select * from AKTIEN" & " where" & LStr_INHALT & " order by AKTIE"
        Try
            CreateDataTable_AKTIEN(LStr_SQL)
        Catch Realexpre As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", Realexpre, Realexpre.Message, True, True, False)
        End Try

    End Sub

    Private Sub Command6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command6.Click
        ' Clearing the text raises TextChanged, which reloads the unfiltered stock list.
        Text7.Text = ""
    End Sub

    Private Sub DBList1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbAktien.GotFocus
        MBoo_Aktie_suchen = False
    End Sub

    Private Sub DBList1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbAktien.LostFocus
        ' Leaving the stock list releases the flag, so a segment choice in cboMarkt is handled.
        MBoo_Aktie_suchen = False
    End Sub

    Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_BoerseHeute")


    End Sub

    Private Sub PfeilHochIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndexListeHoch.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbIndexliste.SelectedIndex + 1

        WertHoch(LInt_aendern, 0, lbIndexliste)


    End Sub

    Private Sub PfeilRunterIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndexListeRunter.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbIndexliste.SelectedIndex + 1

        WertRunter(LInt_aendern, 0, lbIndexliste)


    End Sub

    Private Sub PfeilHochFavoriten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFavoritenHoch.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbFavoritenliste.SelectedIndex + 1

        WertHoch(LInt_aendern, 1, lbFavoritenliste)

    End Sub

    Private Sub PfeilRunterFavoriten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFavoritenRunter.Click

        Dim LInt_aendern As Integer

        LInt_aendern = lbFavoritenliste.SelectedIndex + 1

        WertRunter(LInt_aendern, 1, lbFavoritenliste)

    End Sub

    Private Sub PfeilHochMiniCharts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMiniChartsHoch.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbMiniCharts.SelectedIndex + 1

        WertHoch(LInt_aendern, 3, lbMiniCharts)


    End Sub

    Private Sub PfeilRunterMiniCharts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMiniChartsRunter.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbMiniCharts.SelectedIndex + 1

        WertRunter(LInt_aendern, 3, lbMiniCharts)

    End Sub

    Private Sub Hilfe_anzeigen()
        PanHilfe.BringToFront()
        PanHilfe.Visible = True
    End Sub

    ''' <summary>
    ''' Saves the lists when they were loaded, then closes the form.
    ''' </summary>
    Private Sub Modul_beenden()

        If MInt_Intraday_Listen_laden_geladen = 2 Then
            Intraday_Listen_speichern()
        End If
        Me.Close()

    End Sub


    Private Sub cboMarkt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMarkt.Click
        ' Only a user choice of segment switches the add source to 2. Changes made while filling
        ' or searching are ignored.
        If MBoo_Aktie_suchen = True Then
            Exit Sub
        End If
        ButtonsSetzen()
        MInt_Auswahl_Art = 2
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMarkt.SelectedIndexChanged
        If MBoo_Aktie_suchen = True Then
            Exit Sub
        End If
        ButtonsSetzen()
        MInt_Auswahl_Art = 2
    End Sub

    Private Sub btnEinzelWertLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinzelWertLoeschen.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbEinzelwerte.SelectedIndex + 1

        WerteLoeschen(LInt_aendern, 4)
    End Sub

    ''' <summary>
    ''' Removes slot LInt_Aendern (1-based) from category LInt_Wert by moving every later slot up
    ''' one place.
    ''' </summary>
    Public Sub WerteLoeschen(LInt_Aendern As Integer, LInt_Wert As Integer)
        Dim LInt_Satz_Anzahl As Integer

        If GInt_IntradayKurse_Favoriten_Anzahl(LInt_Wert) > 0 And LInt_Aendern > 0 Then

            ' Count 3, deleting slot 2: slot 2 takes slot 3, and slot 3 takes slot 4, which is
            ' empty.
            For LInt_Satz_Anzahl = LInt_Aendern To GInt_IntradayKurse_Favoriten_Anzahl(LInt_Wert)
                GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, LInt_Wert) = GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl + 1, LInt_Wert)
            Next
            ' After the loop, LInt_Satz_Anzahl is one past the count (4 in the example above), so
            ' the slot after the old last entry is cleared.
            GKla_IntradayKurse_Favoriten_Inhalt(LInt_Satz_Anzahl, LInt_Wert) = Nothing

            If MInt_Intraday_Listen_laden_geladen = 2 Then
                Intraday_Listen_speichern()
            End If

            ' The count is not decremented here. It is re-read through
            ' Intraday_Listen_MengenAbfrage after the save.
            GInt_IntradayKurse_Favoriten_Anzahl(LInt_Wert) = KursWert.Intraday_Listen_MengenAbfrage(LInt_Wert, GSQLServer, GMandant)
            Listen_auflisten()
        End If
    End Sub

    ''' <summary>
    ''' Swaps slot LInt_aendern with the slot above it, then reselects the moved entry. For example,
    ''' list index 2 is slot 3; it swaps with slot 2, and index 1 is selected.
    ''' </summary>
    Public Sub WertHoch(LInt_aendern As Integer, LInt_Wert As Integer, lb As ListBox)
        Dim ListBoxAlt As KursWert

        If LInt_aendern > 1 Then

            ListBoxAlt = GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert)
            GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert) = GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern - 1, LInt_Wert)
            LInt_aendern = LInt_aendern - 1
            GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert) = ListBoxAlt


            Listen_auflisten()
            ' LInt_aendern is now the new 1-based slot, so minus one gives its list box index.
            lb.SelectedIndex = LInt_aendern - 1


        End If


    End Sub

    ''' <summary>
    ''' Swaps slot LInt_aendern with the slot below it, then reselects the moved entry. For example,
    ''' list index 0 is slot 1; it swaps with slot 2, and index 1 is selected.
    ''' </summary>
    Public Sub WertRunter(LInt_aendern As Integer, LInt_Wert As Integer, lb As ListBox)
        Dim ListBoxAlt As KursWert

        If LInt_aendern >= 1 And LInt_aendern < lb.Items.Count Then

            ListBoxAlt = GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert)
            GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert) = GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern + 1, LInt_Wert)
            LInt_aendern = LInt_aendern + 1
            GKla_IntradayKurse_Favoriten_Inhalt(LInt_aendern, LInt_Wert) = ListBoxAlt


            Listen_auflisten()
            ' LInt_aendern is now the new 1-based slot, so minus one gives its list box index.
            lb.SelectedIndex = LInt_aendern - 1

        End If


    End Sub

    Private Sub btnEinzelWertHinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinzelWertHinzufuegen.Click
        Select Case MInt_Auswahl_Art
            Case 1
                If Favoriten_hinzufuegen(4, 20, 1) = False Then
                    Exit Sub
                End If
            Case 2
                If MarktFavoriten_hinzufuegen(4, 20, GSQLServer) = False Then
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub btnEinzelWertHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinzelWertHoch.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbEinzelwerte.SelectedIndex + 1

        WertHoch(LInt_aendern, 4, lbEinzelwerte)
    End Sub

    Private Sub btnEinzelWertRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinzelWertRunter.Click
        Dim LInt_aendern As Integer

        LInt_aendern = lbEinzelwerte.SelectedIndex + 1

        WertRunter(LInt_aendern, 4, lbEinzelwerte)
    End Sub

    Private Sub lbEinzelwerte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbEinzelwerte.Click
        btnEinzelWertHinzufuegen.Visible = False
        btnEinzelWertLoeschen.Visible = True
        btnEinzelWertHoch.Visible = True
        btnEinzelWertRunter.Visible = True
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Styling must follow InitializeComponent, because it touches the designer-created
        ' controls.
        FarbenFestlegen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


#Region "Stehlen"

    Private Sub lbStelen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbStelen.Click
        btnStelenWertAdd.Visible = False
        btnStelenWertDelete.Visible = True
        btnStelenWertHoch.Visible = True
        btnStelenWertRunter.Visible = True
    End Sub

    Private Sub btnStelenWertDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStelenWertDelete.Click
        Dim LInt_aendern As Integer
        LInt_aendern = lbStelen.SelectedIndex + 1
        WerteLoeschen(LInt_aendern, 5)
    End Sub

    Private Sub btnStelenWertAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStelenWertAdd.Click
        Select Case MInt_Auswahl_Art
            Case 1
                ' Steles: category 5, at most 20 entries.
                If Favoriten_hinzufuegen(5, 20, 1) = False Then
                    Exit Sub
                End If
            Case 2
                If MarktFavoriten_hinzufuegen(5, 20, GSQLServer) = False Then
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub btnStelenWertHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStelenWertHoch.Click
        Dim LInt_aendern As Integer
        LInt_aendern = lbStelen.SelectedIndex + 1
        WertHoch(LInt_aendern, 5, lbStelen)
    End Sub

    Private Sub btnStelenWertRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStelenWertRunter.Click
        Dim LInt_aendern As Integer
        LInt_aendern = lbStelen.SelectedIndex + 1
        WertRunter(LInt_aendern, 5, lbStelen)
    End Sub
#End Region

    Private Sub RbModul_Click(ByVal sender As Object, ByVal e As EventArgs)
        Modul_beenden()
    End Sub

    Private Sub RbZuweisungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RbZuweisungen.Click
        Zuweisungen_anzeigen()
    End Sub

    Private Sub RbHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RbHilfe.Click
        Hilfe_anzeigen()
    End Sub

    ''' <summary>
    ''' This is the handler wired to the ribbon's back button. It saves the lists and closes the
    ''' form.
    ''' </summary>
    Private Sub RbModul_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles RbModul.Click
        Modul_beenden()
    End Sub
End Class
