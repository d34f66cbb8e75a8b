Public Class Einstellungen_FIMAN

    '----------------------------------------------------------------------------------------
    'Form:      Einstellungen_FIMAN
    'Zweck:     Einstellungen für FIMAN (GUI)
    '----------------------------------------------------------------------------------------

    Private Sub Einstellungen_FIMAN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The panel opens on the Allgemein tab.
            RegisterAnzeige(Auswahl.Allgemein)
            CbBelegTextNichtLoeschen.Checked = GBoo_Buchen_BelegText_lassen
            CbDatumTextNichtLoeschen.Checked = GBoo_Buchen_DatumText_lassen
            CbSollkontoNichtLoeschen.Checked = GBoo_Buchen_SollText_lassen
            CbHabenkontoNichtLoeschen.Checked = GBoo_Buchen_HabenText_lassen
            CbBuchungstextNichtLoeschen.Checked = GBoo_Buchen_BuchungsText_lassen
            CbSaldenlisteKorrigieren.Checked = GBoo_Saldenliste_nachBuchung_korrigieren
            CbErweiterterModusZwischenbilanz.Checked = GBoo_ZwischenBilanz_im_ErweitertemModus
            ' False selects the single-line statement layout (Option10) and True the multi-line
            ' one (Option11).
            Select Case GBoo_Kontoauszug_mehrzeilig_anzeigen
                Case False
                    Option10.Checked = True
                Case True
                    Option11.Checked = True
            End Select
            ' Only 0, 1 and 2 are mapped. Any other stored format leaves all three buttons
            ' unchecked, and the global stays unchanged until one of them is clicked.
            Select Case GInt_Kontenplan_Format
                Case 0
                    rdbKontenplan_Format0.Checked = True
                Case 1
                    rdbKontenplan_Format1.Checked = True
                Case 2
                    rdbKontenplan_Format2.Checked = True
            End Select

            CbAssistentEBK.Checked = GBoo_Anzeige_Assistent_EBK
            CbKurzzeichenStattKontonummer.Checked = GBoo_KontoNummer_Anzeige_oder_Namen
            TxtTextDoppelbuchung.Text = GStr_Buchung_doppelText
            Text29.Text = GStr_T_Online_Viewer_Pfad
            '----- Mahnwesen
            TxtTextVorMahnliste1.Text = GStr_Mahntext(1)
            TxtTextVorMahnliste2.Text = GStr_Mahntext(2)
            TxtTextVorMahnliste3.Text = GStr_Mahntext(3)
            TxtTextVorMahnliste4.Text = GStr_Mahntext(4)
            TxtTextNachMahnliste1.Text = GStr_Mahntext(5)
            TxtTextNachMahnliste2.Text = GStr_Mahntext(6)
            TxtTextNachMahnliste3.Text = GStr_Mahntext(7)
            TxtTextNachMahnliste4.Text = GStr_Mahntext(8)
            '----- Konten
            TxtHauptKassenkonto.Text = Konto_KassenKonto_anzeigen()
            TxtHauptGirokonto.Text = Konto_GiroKonto_anzeigen()
            '----- Hilfe aufrufen
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_EinstellungenFIMAN")
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_FIMAN_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' OK runs exactly the same path as Übernehmen.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call Befehl1_Click(sender, e)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

    End Sub

    Private Sub Befehl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        GBoo_Buchen_BelegText_lassen = CbBelegTextNichtLoeschen.Checked
        GBoo_Buchen_DatumText_lassen = CbDatumTextNichtLoeschen.Checked
        GBoo_Buchen_SollText_lassen = CbSollkontoNichtLoeschen.Checked
        GBoo_Buchen_HabenText_lassen = CbHabenkontoNichtLoeschen.Checked
        GBoo_Buchen_BuchungsText_lassen = CbBuchungstextNichtLoeschen.Checked

        ' The reminder texts are written back only for these four program versions. In any other
        ' version, edits to the eight reminder boxes are dropped and the globals keep the values
        ' loaded at start.
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_STANDARD _
        Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_LIGHT _
        Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_7 _
        Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Then
            GStr_Mahntext(1) = TxtTextVorMahnliste1.Text
            GStr_Mahntext(2) = TxtTextVorMahnliste2.Text
            GStr_Mahntext(3) = TxtTextVorMahnliste3.Text
            GStr_Mahntext(4) = TxtTextVorMahnliste4.Text
            GStr_Mahntext(5) = TxtTextNachMahnliste1.Text
            GStr_Mahntext(6) = TxtTextNachMahnliste2.Text
            GStr_Mahntext(7) = TxtTextNachMahnliste3.Text
            GStr_Mahntext(8) = TxtTextNachMahnliste4.Text
        End If

        GBoo_Saldenliste_nachBuchung_korrigieren = CbSaldenlisteKorrigieren.Checked
        GBoo_ZwischenBilanz_im_ErweitertemModus = CbErweiterterModusZwischenbilanz.Checked
        GBoo_Anzeige_Assistent_EBK = CbAssistentEBK.Checked
        GStr_Buchung_doppelText = TxtTextDoppelbuchung.Text
        GBoo_KontoNummer_Anzeige_oder_Namen = CbKurzzeichenStattKontonummer.Checked
        GStr_T_Online_Viewer_Pfad = Text29.Text
        '-----  Konten

        Dim Strx As String
        Dim Str99 As String

        Strx = TxtHauptKassenkonto.Text
        ' Both main accounts are checked against the current booking year, not just copied into a
        ' global.
        Kontopruefen_KassenKonto(GStr_BuchungsJahr, Strx)
        Str99 = TxtHauptGirokonto.Text
        Kontopruefen_GiroKonto(GStr_BuchungsJahr, Str99)

        ' All settings are assigned to the globals before this point. The menu refresh and both
        ' save calls receive no values from the controls, so they must stay after the assignments.
        Menue_Update()
        '-----

        Dim f_BuchSQL As SQLDatenbank = GSQLServer
        '-----
        Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, f_BuchSQL)
        ' The chart-of-accounts format is saved in its own call, with the current booking year
        ' passed in.
        Call Parameter_speichern_Kontenplan_Format(GStr_BuchungsJahr, f_BuchSQL)
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_EinstellungenFIMAN")
    End Sub

    ''' <summary>
    ''' Both statement-layout buttons and the three chart-of-accounts format buttons write their
    ''' global on the click itself, not in Befehl1_Click. A choice made there is in effect before
    ''' Übernehmen or OK, and the Abbrechen handler does not undo it.
    ''' </summary>
    Private Sub Option10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option10.Click
        GBoo_Kontoauszug_mehrzeilig_anzeigen = False
    End Sub

    Private Sub Option11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option11.Click
        GBoo_Kontoauszug_mehrzeilig_anzeigen = True
    End Sub

    Private Sub rdbKontenplan_Format0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbKontenplan_Format0.Click
        GInt_Kontenplan_Format = 0
    End Sub

    Private Sub rdbKontenplan_Format1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbKontenplan_Format1.Click
        GInt_Kontenplan_Format = 1
    End Sub

    Private Sub rdbKontenplan_Format2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbKontenplan_Format2.Click
        GInt_Kontenplan_Format = 2
    End Sub

    Private Sub rdbKontenplan_Format0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbKontenplan_Format0.CheckedChanged

    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Call FIMANFarben.HintergrundAnpassungControl(Me, FormArt.DatenEingabe)
        Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.DatenEingabe)
        Call FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.DatenEingabe, True)
        Call FIMANFarben.ButtonAnpassung(btnOK, FormArt.DatenEingabe, True)
        Call FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.DatenEingabe, True)
    End Sub

    ''' <summary>
    ''' FarbenFestlegen works on the controls created by InitializeComponent, so it must run after
    ''' it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call FarbenFestlegen()
    End Sub

    Public Enum Auswahl
        Buchen
        Allgemein
        Schnittstellen
        OffenePosten
        Vorgaben
    End Enum

    Private Sub lbBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbBuchen.Click
        RegisterAnzeige(Auswahl.Buchen)
    End Sub

    Private Sub lbAllgemein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAllgemein.Click
        RegisterAnzeige(Auswahl.Allgemein)
    End Sub

    Private Sub lbSchnittstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSchnittstellen.Click
        RegisterAnzeige(Auswahl.Schnittstellen)
    End Sub

    Private Sub lbOffenePosten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbOffenePosten.Click
        RegisterAnzeige(Auswahl.OffenePosten)
    End Sub

    Private Sub lbVorgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbVorgaben.Click
        RegisterAnzeige(Auswahl.Vorgaben)
    End Sub

    Public Sub RegisterAnzeige(ByVal wahl As Auswahl)
        ' All five panels are hidden and all five tab labels greyed first. After each call,
        ' exactly one panel is visible and its label black.
        panAllgemein.Visible = False
        panBuchen.Visible = False
        panOffenePosten.Visible = False
        panSchnittstellen.Visible = False
        panVorgaben.Visible = False
        lbAllgemein.ForeColor = Drawing.Color.Gray
        lbBuchen.ForeColor = Drawing.Color.Gray
        lbOffenePosten.ForeColor = Drawing.Color.Gray
        lbSchnittstellen.ForeColor = Drawing.Color.Gray
        lbVorgaben.ForeColor = Drawing.Color.Gray

        Select Case wahl
            Case Auswahl.Allgemein
                panAllgemein.Visible = True
                lbAllgemein.ForeColor = Drawing.Color.Black
            Case Auswahl.Buchen
                panBuchen.Visible = True
                lbBuchen.ForeColor = Drawing.Color.Black
            Case Auswahl.OffenePosten
                panOffenePosten.Visible = True
                lbOffenePosten.ForeColor = Drawing.Color.Black
            Case Auswahl.Schnittstellen
                panSchnittstellen.Visible = True
                lbSchnittstellen.ForeColor = Drawing.Color.Black
            Case Auswahl.Vorgaben
                panVorgaben.Visible = True
                lbVorgaben.ForeColor = Drawing.Color.Black
        End Select

    End Sub


End Class
