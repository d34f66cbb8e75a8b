Public Class Summenliste_Konten
    Dim tp As New TabPage(My.Resources.SpracheRessource.strKontenDetailListe)
    Dim pForm As Hauptmenue_MDIForm
    Dim PrintListView As New PrintListView
    Dim MBoo_Berechnung_laeuft As Boolean = False
    Dim MInt_KontenZeile As Integer
    Dim MInt_KontenKlasse As Integer
    Private Sub Summenliste_Konten_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim LFIMAN_Ansicht As New FIMAN.FIMANAnsicht
        LFIMAN_Ansicht.Titel = "Konten-Detail"
        LFIMAN_Ansicht.TabStart = True
        LFIMAN_Ansicht.GroupModul = True
        LFIMAN_Ansicht.Assistent = True
        LFIMAN_Ansicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Hauptmenue_MDIForm.SetMode(LFIMAN_Ansicht)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKontenDetail, FIMAN.Modul.Kontendeatil, True, pForm, tp)
    End Sub
    Private Sub Summenliste_Konten_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The key "Kontendetails" must match the one used when loading the widths in Load.
        Helper.SpaltenBreite_speichern_Tabelle("Kontendetails", LvKontendetails)
        Call Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True 'Flackern des Formulars verhindern
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Modul)
        Call FIMANFarben.ListViewAnpassung(LvKontendetails, True, FormArt.Modul, False, False, FormName.Keine)
    End Sub
    Private Sub Summenliste_Konten_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' pForm and tp set here are used again by Activated and FormClosing to update and remove
        ' this window's tab.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        OKON()
        HelperModul.Info_Zeile("INFO", "Konten-Details wurden aufgerufen", "", False)
        Helper.SpaltenBreite_laden_Tabelle("Kontendetails", LvKontendetails)
        Call HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Summenliste")
        OKOFF()
    End Sub
    Sub Modul_beenden()
        ' Only a False flag lets the window close here. The user is told to wait otherwise.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Call HelperModul.Agenten_Speak("Summenliste", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Summenliste")
    End Sub
    Sub Drucken()
        ' The flag stays True for the whole print run, so Modul_beenden refuses to close the
        ' window until the preview returns. Only this method sets it.
        MBoo_Berechnung_laeuft = True
        Einstellungen_Drucker.Ueberschrift = "Summenliste"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.AdjustToText
        Einstellungen_Drucker.ShowDialog()
        OKON()
        ' A new printer object is built on every run so it is bound to the list as it is now. The
        ' field's first instance has no list attached.
        PrintListView = New PrintListView(LvKontendetails)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
        MBoo_Berechnung_laeuft = False
    End Sub
    ''' <summary>
    ''' Colours are applied after InitializeComponent, because LvKontendetails exists only from then
    ''' on.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()
    End Sub

    Private Sub lswKontendetails_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
    Public Sub Konto_aufrufen()
        Dim LStr_KontoNummer As String
        LStr_KontoNummer = Get_TagString(LvKontendetails)
        If Kontopruefen(GStr_BuchungsJahr, LStr_KontoNummer) = True Then 'Konto prüfen
            ' The found row and class are kept in members, and the statement window receives these
            ' copies.
            MInt_KontenZeile = GInt_Konto_Suche_Zeile
            MInt_KontenKlasse = GInt_Konto_Suche_Klasse
            ' An empty slot in KontoDB only writes a warning line and opens nothing.
            If Not IsNothing(KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse)) Then ' Nur öffnen wenn der Satz belegt ist 
                ' Only an account marked as used (1) opens. Any other value does nothing and shows
                ' no message.
                If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Konto_belegt = 1 Then
                    GEnu_KontoArt = KontoArt.Kontoauszug
                    ' Closing the default instance first makes the following Show start a fresh
                    ' statement window for the newly chosen account.
                    Kontoauszug_Auflisten.Close()
                    Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
                    Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
                    Kontoauszug_Auflisten.KontenZeile = MInt_KontenZeile
                    Kontoauszug_Auflisten.KontenKlasse = MInt_KontenKlasse
                    Kontoauszug_Auflisten.Show()
                    Kontoauszug_Auflisten.Auflisten()
                    Kontoauszug_Auflisten.TopMost = True
                End If
            Else
                Call HelperModul.Info_Zeile("Warning", "Das Konto (Zeile:" & GInt_Konto_Suche_Zeile.ToString & " / Klasse:" & GInt_Konto_Suche_Klasse.ToString & " ) kann nicht gelesen werden.", "", False)
            End If
        End If
    End Sub
    Sub Hilfe_Assistent()
        Dim f As New AssistentAllgemein
        Dim MStr_Ueberschrift As String
        MStr_Ueberschrift = "Summenliste"
        f.ModulName = "Assistent für '" & MStr_Ueberschrift & "'"
        f.ModulVerwendung = "'" & MStr_Ueberschrift & "' verwenden"
        f.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & MStr_Ueberschrift & "'"
        f.Info = "Sie sehen hier die Kontensummen."
        f.OfflineHilfe = "OFFLINE_HILFE_Summenliste"

        f.Show()
        Call HelperModul.Vordergrund(f, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Private Sub LvKontendetails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvKontendetails.DoubleClick
        Call Konto_aufrufen()
    End Sub
End Class
