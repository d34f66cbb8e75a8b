''' <summary>
''' Kontenplan verwalten: lists the used accounts of one class of KontoDB. The Start tab works on
''' the marked account through Kontenplan_Ribbon_Auswertung; lblKontenZeile and lblKontenKlasse
''' hold its position in KontoDB.
''' </summary>
Public Class Kontenplan_Komplex_Verwalten
    Inherits System.Windows.Forms.Form

    Friend WithEvents CboKlasse As New ComboBox
    Friend WithEvents TxtSuchen As New TextBox
    Friend WithEvents LvKontenplan As New ListView
    Friend WithEvents lblKontenZeile As New Label
    Friend WithEvents lblKontenKlasse As New Label
    Dim PrintListView As New PrintListView()
    Private tp As New TabPage(My.Resources.SpracheRessource.strKontenplan)
    Private pForm As Hauptmenue_MDIForm

    Public Sub New()
        Text = "Kontenplan"
        Dim PanOben As New Panel With {.Dock = DockStyle.Top, .Height = 30}
        Dim LblKlasse As New Label With {.Text = "Klasse:"}
        Dim LblSuchen As New Label With {.Text = "Suchen:"}
        LblKlasse.SetBounds(4, 8, 50, 16)
        CboKlasse.DropDownStyle = ComboBoxStyle.DropDownList
        CboKlasse.SetBounds(56, 4, 120, 22)
        LblSuchen.SetBounds(186, 8, 55, 16)
        TxtSuchen.SetBounds(243, 4, 220, 22)
        ' The marked account's place in KontoDB, for the Start tab's actions; the list shows the account.
        lblKontenZeile.SetBounds(480, 8, 60, 20)
        lblKontenKlasse.SetBounds(540, 8, 60, 20)
        lblKontenZeile.Visible = False
        lblKontenKlasse.Visible = False
        PanOben.Controls.AddRange(New Control() {LblKlasse, CboKlasse, LblSuchen, TxtSuchen, lblKontenZeile, lblKontenKlasse})
        LvKontenplan.Dock = DockStyle.Fill
        LvKontenplan.View = View.Details
        LvKontenplan.FullRowSelect = True
        LvKontenplan.MultiSelect = False
        LvKontenplan.Columns.Add("Konto", 100)
        LvKontenplan.Columns.Add("Kurzzeichen", 100)
        LvKontenplan.Columns.Add("Name", 300)
        Controls.Add(LvKontenplan)
        Controls.Add(PanOben)
        For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
            CboKlasse.Items.Add("Klasse " & LInt_Klasse)
        Next
    End Sub

    Private Sub Kontenplan_Komplex_Verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        CboKlasse.SelectedIndex = 0
    End Sub

    ''' <summary>Tells the main window that the chart of accounts is the active module, with the
    ''' Start tab's actions in the order of Kontenplan_Ribbon_Auswertung.</summary>
    Private Sub Kontenplan_Komplex_Verwalten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim LAnsicht As New FIMANAnsicht
        LAnsicht.Titel = My.Resources.SpracheRessource.strKontenplan
        LAnsicht.TabStart = True
        LAnsicht.GroupModul = True
        LAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LAnsicht.GroupAnsichtDrucken = True
        LAnsicht.GroupEditieren = True
        LAnsicht.GroupEditierenLoeschen = True
        LAnsicht.TextLoeschen = "Konto löschen"
        LAnsicht.GroupAktionen = True
        LAnsicht.GroupAktion1 = True : LAnsicht.TextAktion1 = "Konto anlegen"
        LAnsicht.GroupAktion2 = True : LAnsicht.TextAktion2 = "Konten-Info"
        LAnsicht.GroupAktion3 = True : LAnsicht.TextAktion3 = "Konto ansehen"
        LAnsicht.GroupAktion4 = True : LAnsicht.TextAktion4 = "Konto suchen"
        LAnsicht.GroupAktion6 = True : LAnsicht.TextAktion6 = "Konto kopieren"
        LAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(LAnsicht)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKontenplan, Modul.KONTENPLAN_Modul, True, pForm, tp)
    End Sub

    Private Sub Kontenplan_Komplex_Verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>
    ''' Lists the used accounts (Konto_belegt = 1) of the class whose number, short name or name
    ''' contains the search text.
    ''' </summary>
    Public Sub KontenPlanListen(ByVal LInt_Klasse As Integer, ByVal LStr_Suchbegriff As String)
        LvKontenplan.BeginUpdate()
        LvKontenplan.Items.Clear()
        For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
            Dim LKonto As FIMANKontenplan = KontoDB(LInt_Zeile, LInt_Klasse)
            If Not IsNothing(LKonto) AndAlso LKonto.Konto_belegt = 1 Then
                If LStr_Suchbegriff = "" OrElse InStr(LKonto.Nummer & " " & LKonto.Kurzzeichen & " " & LKonto.Namen1, LStr_Suchbegriff, CompareMethod.Text) > 0 Then
                    Dim LItem As New ListViewItem(LKonto.Nummer)
                    LItem.SubItems.Add(LKonto.Kurzzeichen)
                    LItem.SubItems.Add(LKonto.Namen1)
                    LItem.Tag = LInt_Zeile
                    LvKontenplan.Items.Add(LItem)
                End If
            End If
        Next
        LvKontenplan.EndUpdate()
        lblKontenKlasse.Text = LInt_Klasse.ToString
        lblKontenZeile.Text = ""
    End Sub

    Private Sub CboKlasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboKlasse.SelectedIndexChanged
        KontenPlanListen(CboKlasse.SelectedIndex, TxtSuchen.Text)
    End Sub

    Private Sub TxtSuchen_TextChanged(sender As Object, e As EventArgs) Handles TxtSuchen.TextChanged
        KontenPlanListen(CboKlasse.SelectedIndex, TxtSuchen.Text)
    End Sub

    Private Sub LvKontenplan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvKontenplan.SelectedIndexChanged
        If LvKontenplan.SelectedItems.Count > 0 Then lblKontenZeile.Text = LvKontenplan.SelectedItems(0).Tag.ToString
    End Sub

    Private Sub LvKontenplan_DoubleClick(sender As Object, e As EventArgs) Handles LvKontenplan.DoubleClick
        If lblKontenZeile.Text <> "" Then Konto_ansehen(CInt(lblKontenZeile.Text), CInt(lblKontenKlasse.Text))
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Konto_loeschen()
        If lblKontenZeile.Text = "" Then Exit Sub
        If MsgBox("Konto " & LvKontenplan.SelectedItems(0).Text & " löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text) = MsgBoxResult.Yes Then
            FIBU_Global.konto_loeschen(CInt(lblKontenZeile.Text), CInt(lblKontenKlasse.Text), GSQLServer)
            KontenPlanListen(CboKlasse.SelectedIndex, TxtSuchen.Text)
        End If
    End Sub

    Public Sub Konto_anlegen()
        Neues_Konto_anlegen_aufrufen(True)
        KontenPlanListen(CboKlasse.SelectedIndex, TxtSuchen.Text)
    End Sub

    Public Sub Konto_Info()
        If lblKontenZeile.Text = "" Then Exit Sub
        Konten_Info.KontenZeile = CInt(lblKontenZeile.Text)
        Konten_Info.KontenKlasse = CInt(lblKontenKlasse.Text)
        Konten_Info.Show()
        Konten_Info.TopMost = True
    End Sub

    Public Sub Konto_ansehen(ByVal LInt_Zeile As Integer, ByVal LInt_Klasse As Integer)
        GEnu_KontoArt = KontoArt.Kontoauszug
        Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
        Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
        Kontoauszug_Auflisten.KontenZeile = LInt_Zeile
        Kontoauszug_Auflisten.KontenKlasse = LInt_Klasse
        Kontoauszug_Auflisten.Show()
        Kontoauszug_Auflisten.Auflisten()
    End Sub

    Public Sub Konto_suchen()
        TxtSuchen.Focus()
    End Sub

    Public Sub Kontenplan_sortieren(ByVal LSQLServer As SQLDatenbank)
        LvKontenplan.Sorting = SortOrder.Ascending
        LvKontenplan.Sort()
    End Sub

    ''' <summary>
    ''' Copies the marked account with its settings, without its sums, to a new number typed by the
    ''' user, into the first free row of its class, and stores it as Neues_Konto_Ass stores a new one.
    ''' </summary>
    Public Sub Konto_kopieren()
        If lblKontenZeile.Text = "" Then Exit Sub
        Dim LInt_Klasse As Integer = CInt(lblKontenKlasse.Text)
        Dim LStr_Alt As String = KontoDB(CInt(lblKontenZeile.Text), LInt_Klasse).Nummer
        Dim LStr_Nummer As String = Trim(InputBox("Nummer des neuen Kontos", "Konto " & LStr_Alt & " kopieren"))
        If LStr_Nummer = "" Then Exit Sub
        If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, LeftS(LStr_Nummer & Space(200), 15)) Then
            Agenten_Speak("Konto", "Das Konto " & LStr_Nummer & " gibt es schon.", True, True, AgentenSpeakIcons.Keine)
            Exit Sub
        End If
        For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
            If KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 0 Then
                KontoDB(LInt_Zeile, LInt_Klasse) = FIMANKontenplan.Read(LStr_Alt, GStr_BuchungsJahr, GSQLServer, GMandant)
                With KontoDB(LInt_Zeile, LInt_Klasse)
                    .Nummer = LStr_Nummer : .Kurzzeichen = LStr_Nummer : .Summe_Soll = 0 : .Summe_Haben = 0 : .Anlegen = Now
                End With
                If FIBU_Modul.KontenplanDatenbank_speichern(GStr_BuchungsJahr, LInt_Zeile, LInt_Klasse, GSQLServer) Then
                    FIBU_Modul.Buchenanlegen(GStr_BuchungsJahr, LStr_Nummer, Format(Now, "dd.MM.yyyy"))
                End If
                KontenPlanListen(LInt_Klasse, TxtSuchen.Text)
                Exit Sub
            End If
        Next
        Agenten_Speak("Konto", "Konnte dieses Konto nicht anlegen !", True, True, AgentenSpeakIcons.Keine)
    End Sub

    Public Sub Kontenplan_drucken()
        Einstellungen_Drucker.Ueberschrift = "Kontenplan " & CboKlasse.Text
        Einstellungen_Drucker.Landscape = False
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()
        HelperModul.OKON()
        PrintListView = New PrintListView(LvKontenplan)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        HelperModul.OKOFF()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Kontenplan")
    End Sub

    Public Sub Hilfe_Assistent(LBoo_Assistent_unterdruecken As Boolean)
        If LBoo_Assistent_unterdruecken = False Then
            Dim LFor_Hilfe As New AssistentAllgemein
            LFor_Hilfe.ModulName = "Assistent für 'Kontenplan'"
            LFor_Hilfe.ModulVerwendung = "'Kontenplan' verwenden"
            LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Kontenplan'"
            LFor_Hilfe.Info = "Im Kontenplan werden die Konten einer Kontenklasse angelegt, gelöscht und angesehen."
            LFor_Hilfe.Show()
            HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
        End If
    End Sub

End Class
