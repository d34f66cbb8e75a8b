Option Explicit On

Public Class Einstellungen_Farben

#Region "Variablen"
    Enum Auswahl
        Menueleiste
        Hintergrund
        Schriften
    End Enum
    ''' <summary>
    ''' Applies the program's current colour scheme and fonts to this panel and to its preview
    ''' ribbon. It runs once from the constructor, before Load.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungControl(Me, FormArt.einstellungen)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.einstellungen)
        ' BtnUebernehmen is the only button styled with True here; all font-selection buttons get
        ' False.
        FIMANFarben.ButtonAnpassung(BtnUebernehmen, FormArt.einstellungen, True)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlButtons, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Standard, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_AufEinenBlick, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_BoerseHeute, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Depotverwaltung, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Kursliste, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Kursverwaltung, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Nachrichten, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Saldenliste, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlListen_Ueberweisungen, FormArt.einstellungen, False)
        FIMANFarben.ButtonAnpassung(btnSchriftWahlTest, FormArt.einstellungen, False)

        Label3.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung()

        ' Styles the preview ribbon on the menu-bar page. The same call is repeated after the
        ' settings are confirmed.
        FIMANFarben.RibbonAnpassung(Me.ribbon1, False, False, 200)
    End Sub
#End Region

#Region "Procedure...190514"
    ''' <summary>
    ''' Each of the three Try blocks catches its own errors. A failure while reading the background
    ''' colour does not stop the ribbon choices or the fonts from loading.
    ''' </summary>
    Private Sub Einstellungen_Farben_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelperModul.Info_Zeile("INFO", "Farben-Einstellungen wurden aufgerufen", "", False)

            Call RegisterAnzeige(Auswahl.Menueleiste) ' nach beenden der Einstellungen führt ein Neustart der Programms diese RegisterAnzeige aus

            ' Setting Checked from code raises CheckedChanged but not Click. The global values are
            ' only written by the Click handlers below, so restoring the saved state here does not
            ' write it back. A value not listed leaves the designer default (rtbHintergrund0)
            ' checked.
            Select Case FIMANFarben.GFar_Background_Farbe
                Case Farben.Farbe.Standard : rtbHintergrund0.Checked = True
                Case Farben.Farbe.Grün : rtbHintergrund1.Checked = True
                Case Farben.Farbe.schwarz : rtbHintergrund2.Checked = True
                Case Farben.Farbe.Jelly : rtbHintergrund3.Checked = True
                Case Farben.Farbe.Tabletmode : rtbHintergrund4.Checked = True
            End Select
        Catch ex As Exception : Fehler.Anzeige("ERROR", "Einstellungen_Farben_Load1", ex, ex.Message, True, True, False)
        End Try

        Try
            ' The numbers 0 to 6 must match the Click handlers that set
            ' GInt_RibbonMenue_Farbe_Nummer. A number outside that range leaves rbuFarbeStandard
            ' checked.
            Select Case FIMANFarben.GInt_RibbonMenue_Farbe_Nummer
                Case 0 : rbuFarbeStandard.Checked = True
                Case 1 : rbuFarbeBlau.Checked = True
                Case 2 : rbuFarbeSchwarz.Checked = True
                Case 3 : rbuFarbeGruen.Checked = True
                Case 4 : rbuFarbePurpur.Checked = True
                Case 5 : rbuFarbeJellyBeen.Checked = True
                Case 6 : rbuFarbeHalloween.Checked = True
            End Select

            ' The style numbers are 0 = rbuOffice2007, 1 = rbuOffice2010 and 2 = rbuOffice2013,
            ' the same as in the rbuOffice*_Click handlers. Any other value leaves rbuOffice2007
            ' checked.
            Select Case FIMANFarben.GInt_RibbonMenue_Style_Office
                Case 0 : rbuOffice2007.Checked = True
                Case 1 : rbuOffice2010.Checked = True
                Case 2 : rbuOffice2013.Checked = True
            End Select
        Catch ex As Exception : Fehler.Anzeige("ERROR", "SideMenue_erstellen_EinstellungenFarben", ex, ex.Message, True, True, False)
        End Try
        Try
            ' Loads the fonts before Schrift_Anzeigen. Otherwise the labels would show whatever
            ' values the globals held before.
            FIMANParameter.Schrift_Laden()
            Schrift_Anzeigen()
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen_Farben")

        Catch ex As Exception : Fehler.Anzeige("ERROR", "Einstellungen_Farben_Load3", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the colour choices together with the fonts. Fonts are also saved at once by every font
    ''' button, so only the colours depend on this confirmation. The message tells the user that the
    ''' colours take effect after a restart.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUebernehmen.Click
        Farben_Modul.XPFarbe_speichern()
        FIMANParameter.Schrift_Speichern()
        ' Reapplies the styling to the preview ribbon on this panel after saving.
        Call FIMANFarben.RibbonAnpassung(ribbon1, False, False, 200)
        FIBU_Global.Menue_Update()
        Call HelperModul.Agenten_Speak("Farbanpassung", "Die Änderungen werden erst nach einem Programmneustart aktiv.", True, False, AgentenSpeakIcons.Info)
    End Sub
#End Region

#Region "OnlineHilfeAnzeigen..190208"
    Public Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen_Farben")
    End Sub
#End Region
#Region "Hintergrund-Farbwahl"
    ''' <summary>
    ''' The ribbon colour handlers below share one numbering, 0 = Standard through 6 = Halloween
    ''' (RadioButton12_Click). Load reads the same numbers back, so a new colour needs a new number
    ''' in both places.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeStandard.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 0
    End Sub
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeBlau.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 1
    End Sub
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeSchwarz.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 2
    End Sub
    ''' <summary>
    ''' The background handlers map rtbHintergrund0..4 to Farben.Farbe Standard, Grün, schwarz,
    ''' Jelly and Tabletmode. Load's first Select Case uses the same mapping in reverse.
    ''' </summary>
    Private Sub rtbHintergrund0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund0.Click
        FIMANFarben.GFar_Background_Farbe = Farben.Farbe.Standard
    End Sub
    Private Sub rtbHintergrund1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund1.Click
        FIMANFarben.GFar_Background_Farbe = Farben.Farbe.Grün
    End Sub
    Private Sub rtbHintergrund2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund2.Click
        FIMANFarben.GFar_Background_Farbe = Farben.Farbe.schwarz
    End Sub
    Private Sub rtbHintergrund3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund3.Click
        FIMANFarben.GFar_Background_Farbe = Farben.Farbe.Jelly
    End Sub
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeGruen.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 3
    End Sub
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbePurpur.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 4
    End Sub
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeJellyBeen.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 5
    End Sub
#End Region

#Region "Schrift-Be/Anzeige"
    ''' <summary>
    ''' Runs each stored size through SchriftGroessenpruefung and writes the result back into the
    ''' global before showing it. After this call the labels and the globals hold the same checked
    ''' size. The label format is "Name; Sizept", for example "Arial; 10pt".
    ''' </summary>
    Public Sub Schrift_Anzeigen()
        FIMANParameter.GStr_SchriftListen_Standard.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Standard.SIZE)
        lblSchriftAnzeigeListen_Standard.Text = FIMANParameter.GStr_SchriftListen_Standard.FONT & "; " & FIMANParameter.GStr_SchriftListen_Standard.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE)
        lblSchriftAnzeigeListen_AufEinenBlick.Text = FIMANParameter.GStr_SchriftListen_AufEinenBlick.FONT & "; " & FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE)
        lblSchriftAnzeigeListen_Saldenliste.Text = FIMANParameter.GStr_SchriftListen_Saldenliste.FONT & "; " & FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE.ToString & "pt"

        FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE)
        lblSchriftAnzeigeListen_Kursverwaltung.Text = FIMANParameter.GStr_SchriftListen_Kursverwaltung.FONT & "; " & FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE)
        lblSchriftAnzeigeListen_BoerseHeute.Text = FIMANParameter.GStr_SchriftListen_BoerseHeute.FONT & "; " & FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE)
        lblSchriftAnzeigeListen_Depotverwaltung.Text = FIMANParameter.GStr_SchriftListen_Depotverwaltung.FONT & "; " & FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_Kursliste.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursliste.SIZE)
        lblSchriftAnzeigeListen_Kursliste.Text = FIMANParameter.GStr_SchriftListen_Kursliste.FONT & "; " & FIMANParameter.GStr_SchriftListen_Kursliste.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE)
        lblSchriftAnzeigeListen_Nachrichten.Text = FIMANParameter.GStr_SchriftListen_Nachrichten.FONT & "; " & FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE)
        lblSchriftAnzeigeListen_Ueberweisungen.Text = FIMANParameter.GStr_SchriftListen_Ueberweisungen.FONT & "; " & FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE.ToString & "pt"

        ' GStr_SchriftTextboxen is chosen with btnSchriftWahlTest and shown in
        ' lblSchriftAnzeigeTexte.
        FIMANParameter.GStr_SchriftTextboxen.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE)
        lblSchriftAnzeigeTexte.Text = FIMANParameter.GStr_SchriftTextboxen.FONT & "; " & FIMANParameter.GStr_SchriftTextboxen.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftButtons.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftButtons.SIZE)
        lblSchriftAnzeigeButtons.Text = FIMANParameter.GStr_SchriftButtons.FONT & "; " & FIMANParameter.GStr_SchriftButtons.SIZE.ToString & "pt"
        FIMANParameter.GStr_SchriftListenUeberschriften.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListenUeberschriften.SIZE)
        lblSchriftAnzeigeUeberschriften.Text = FIMANParameter.GStr_SchriftListenUeberschriften.FONT & "; " & FIMANParameter.GStr_SchriftListenUeberschriften.SIZE.ToString & "pt"

    End Sub
    ''' <summary>
    ''' Every font button follows the same pattern. The dialog offers sizes 8 to 20 only, the chosen
    ''' name and size go into the matching global, and the fonts are saved and the labels refreshed
    ''' at once.
    ''' </summary>
    Private Sub btnSchriftWahlListen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Standard.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        ' MinSize and MaxSize only limit what the dialog offers. SchriftGroessenpruefung still
        ' checks the stored value, both in this handler and in Schrift_Anzeigen.
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Standard.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Standard.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Standard.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Standard.SIZE)
        End If
        ' Runs whether or not the dialog was confirmed. On cancel the unchanged values are written
        ' again.
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub
    ''' <summary>
    ''' This button sets the font for text boxes (GStr_SchriftTextboxen), not a test value.
    ''' </summary>
    Private Sub btnSchriftwahlTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlTest.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftTextboxen.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftTextboxen.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftTextboxen.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub
#End Region

    Private Sub rtbHintergrund3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund3.CheckedChanged

    End Sub

    Private Sub rtbHintergrund4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund4.CheckedChanged

    End Sub

    Private Sub rtbHintergrund4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbHintergrund4.Click
        FIMANFarben.GFar_Background_Farbe = Farben.Farbe.Tabletmode
    End Sub
    ''' <summary>
    ''' Builds the controls and then styles them at once. FarbenFestlegen must stay after
    ''' InitializeComponent, because it reads the buttons, Label3 and ribbon1, which do not exist
    ''' before that call.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub
    Private Sub lbMenueleiste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbMenueleiste.Click
        Call RegisterAnzeige(Auswahl.Menueleiste)
    End Sub

    Private Sub lbHintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbHintergrund.Click
        Call RegisterAnzeige(Auswahl.Hintergrund)
    End Sub

    Private Sub lbSchriften_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSchriften.Click
        Call RegisterAnzeige(Auswahl.Schriften)
    End Sub
    ''' <summary>
    ''' Hides all three pages and greys all three tab labels first, so exactly one page is visible
    ''' and its label is black afterwards. A value not handled by the Select Case leaves every page
    ''' hidden.
    ''' </summary>
    Sub RegisterAnzeige(ByVal wahl As Auswahl)
        panMenueleiste.Visible = False
        panHintergrund.Visible = False
        panSchriften.Visible = False
        lbMenueleiste.ForeColor = Color.Gray
        lbHintergrund.ForeColor = Color.Gray
        lbSchriften.ForeColor = Color.Gray
        Select Case wahl
            Case Auswahl.Menueleiste
                panMenueleiste.Visible = True
                lbMenueleiste.ForeColor = Color.Black
            Case Auswahl.Hintergrund
                panHintergrund.Visible = True
                lbHintergrund.ForeColor = Color.Black
            Case Auswahl.Schriften
                panSchriften.Visible = True
                lbSchriften.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' Unlike most list font handlers, this one does not call SchriftGroessenpruefung itself. The
    ''' check is applied when Schrift_Anzeigen refreshes the labels.
    ''' </summary>
    Private Sub btnSchriftWahlButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlButtons.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftButtons.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftButtons.SIZE = fontd.Font.Size
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    ''' <summary>
    ''' Ribbon colour number 6. It must match Case 6 in Load.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuFarbeHalloween.Click
        FIMANFarben.GInt_RibbonMenue_Farbe_Nummer = 6
    End Sub

    ''' <summary>
    ''' The Office style number is stored only. It takes effect after confirmation and a restart,
    ''' like the colours.
    ''' </summary>
    Private Sub rbuOffice2010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuOffice2010.Click
        FIMANFarben.GInt_RibbonMenue_Style_Office = 1
    End Sub

    Private Sub rbuOffice2007_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuOffice2007.Click
        FIMANFarben.GInt_RibbonMenue_Style_Office = 0
    End Sub
    Private Sub rbuOffice2013_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuOffice2013.Click
        FIMANFarben.GInt_RibbonMenue_Style_Office = 2
    End Sub

    Private Sub btnSchriftWahlListen_Depotverwaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Depotverwaltung.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Depotverwaltung.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_BoerseHeute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_BoerseHeute.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_BoerseHeute.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub
    Private Sub btnSchriftWahlListen_Kursverwaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Kursverwaltung.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Kursverwaltung.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_Saldenliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Saldenliste.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Saldenliste.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_AufEinenBlick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_AufEinenBlick.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_AufEinenBlick.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_Kursliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Kursliste.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Kursliste.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Kursliste.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Kursliste.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursliste.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_Nachrichten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Nachrichten.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Nachrichten.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    Private Sub btnSchriftWahlListen_Ueberweisungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlListen_Ueberweisungen.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListen_Ueberweisungen.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE = fontd.Font.Size
            FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE = FIMANFarben.SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE)
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub

    ''' <summary>
    ''' Like the buttons handler, this one has no direct size check. Schrift_Anzeigen applies
    ''' SchriftGroessenpruefung to GStr_SchriftListenUeberschriften.
    ''' </summary>
    Private Sub btnSchriftWahlUeberschriften_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchriftWahlUeberschriften.Click
        Dim fontd As New FontDialog
        fontd.ShowColor = True
        fontd.MinSize = 8
        fontd.MaxSize = 20
        If fontd.ShowDialog = Windows.Forms.DialogResult.OK Then
            FIMANParameter.GStr_SchriftListenUeberschriften.FONT = fontd.Font.Name
            FIMANParameter.GStr_SchriftListenUeberschriften.SIZE = fontd.Font.Size
        End If
        FIMANParameter.Schrift_Speichern()
        Schrift_Anzeigen()
    End Sub
End Class
