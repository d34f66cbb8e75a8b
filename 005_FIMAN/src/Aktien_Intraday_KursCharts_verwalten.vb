''' <summary>
''' Window for the favourite intraday charts. Each list entry carries the record number of one
''' favourite, and the editing fields always show the entry last clicked.
''' </summary>
Public Class Aktien_Intraday_KursCharts_verwalten
    Private MInt_IntradayKursCharts_Inhalt_Anzahl As Integer
    Private MInt_aendern_Charts As Integer
    Private MInt_KursCharts_Update As Integer
    Private MInt_KursCharts_Intraday As Integer


    Private MKursCharts As New List(Of FIMANKursCharts)

    Private Sub TaskItem3_Click(sender As Object, e As EventArgs)
        Image1_Click()
    End Sub

    Private Sub Aktien_Intraday_KursCharts_verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saved under the same key that Load reads, so the window reopens where it was closed.
        FIMANKoordinaten.Fenster_Koordinaten_speichern("FavoritenChartsVerwalten", Me)
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Standard)
        FIMANFarben.ListBoxAnpassung(LbKursliste, True, FormArt.Standard, BorderStyle.None, FormName.FavoritenChartsVerwalten)
        FIMANFarben.ButtonAnpassung(btnZeitraumSetzen, FormArt.Standard, True)
        FIMANFarben.Tablet_Textbox_Suchfeld(TxtGesellschaft)
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    Private Sub Aktien_Intraday_KursCharts_verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' 822 and 538 are the size used when nothing is stored yet. A failure here only
            ' reports an error, and the window still loads.
            FIMANKoordinaten.Fenster_Koordinaten_laden("FavoritenChartsVerwalten", Me, 822, 538)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_AktienIntradayKursChartsVerwalten", ex, ex.Message)
        End Try
        HelperModul.OKON()
        HelperModul.Info_Zeile("INFO", "Kurscharts verwalten")
        Text = HelperModul.Jahresanzeige(My.Resources.SpracheRessource.strKurschartsVerwalten)
        Kategorien_Auflisten()
        KursCharts_auflisten()
        MenuepunkteAuflisten(False, False)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Kursfavoriten_Einst")
        HelperModul.OKOFF()
    End Sub


    Public Sub Kategorien_Auflisten()
        CboKategorien.Items.Clear()
        Try
            Dim Liste As List(Of FIMANKursKategorien) = FIMANKursKategorien.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If Liste.Count > 0 Then
                For Each nc In Liste
                    CboKategorien.Items.Add(New ObteNix.ListBoxItem(nc.Name, nc.Nr))
                Next
                ' Selecting the first category keeps SelectedIndex at 0 or above whenever any
                ' category exists. An empty table leaves it at -1, which Hinzufuegen and Aendern
                ' report through Kategorie_fehlt.
                CboKategorien.SelectedIndex = 0
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kategorien_auflisten", ex, ex.Message, True, True)
        End Try
    End Sub


    Public Sub MenuepunkteAuflisten(booAenderung As Boolean, booHinzufuegen As Boolean)
        ' When both flags are False, nothing changes and the ribbon keeps its current visibility.
        If Not booAenderung And Not booHinzufuegen Then
        Else
            RpEditieren.Visible = True
            BtnNeu.Visible = True
            BtnHinzufuegen.Visible = True
            ' Change and Delete appear only after a list click, because only then is
            ' MInt_aendern_Charts set from a selected entry. Every list reload passes False here
            ' and hides them again.
            BtnAendern.Visible = booAenderung
            BtnLoeschen.Visible = booAenderung
        End If
    End Sub
    Private Sub Image1_Click()
        Me.Close()
    End Sub

    Private Sub Option20_Click(sender As Object, e As EventArgs) Handles Option20.Click
        MInt_KursCharts_Intraday = 0
    End Sub

    Private Sub Option21_Click(sender As Object, e As EventArgs) Handles Option21.Click
        MInt_KursCharts_Intraday = 1
    End Sub

    Private Sub Option10_Click(sender As Object, e As EventArgs) Handles Option10.Click
        MInt_KursCharts_Update = 0
    End Sub

    Private Sub Option11_Click(sender As Object, e As EventArgs) Handles Option11.Click
        MInt_KursCharts_Update = 1
    End Sub

    Private Sub Option12_Click(sender As Object, e As EventArgs) Handles Option12.Click
        MInt_KursCharts_Update = 2
    End Sub

    Private Sub Option13_Click(sender As Object, e As EventArgs) Handles Option13.Click
        MInt_KursCharts_Update = 3
    End Sub

    Private Sub Image1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Public Function KursChart_uebernehmen() As FIMANKursCharts
        Dim NeuerKursChart As New FIMANKursCharts
        Try
            NeuerKursChart.Name = TxtGesellschaft.Text
            NeuerKursChart.WKN = txtWKN.Text
            NeuerKursChart.AUTOSTART = Check1.Checked
            NeuerKursChart.VORDERGRUND = Check2.Checked
            NeuerKursChart.UPDATEVARIANTE = MInt_KursCharts_Update
            NeuerKursChart.DAUER_TAGE = HelperModul.ConvertToInteger(txtZeitraumTage.Text)
            NeuerKursChart.Intraday = MInt_KursCharts_Intraday
            NeuerKursChart.Waehrung = ""
            ' Callers check SelectedIndex first, because -1 would make this Items lookup throw.
            Dim lbi As ObteNix.ListBoxItem = CType(CboKategorien.Items(CboKategorien.SelectedIndex), ObteNix.ListBoxItem)
            NeuerKursChart.KATEGORIE = CInt(lbi.ItemID)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KursChart_uebernehmen", ex, ex.Message)
        End Try
        Return NeuerKursChart
    End Function

    Public Sub Kategorie_fehlt()
        HelperModul.Info_Zeile("ERROR", "Es gibt noch keine Kategorie. Bitte diese erst anlegen.")
    End Sub

    Private Sub Image2_Click(sender As Object, e As EventArgs)
        If CboKategorien.SelectedIndex >= 0 Then
            Dim NeuerKursChart As New FIMANKursCharts
            NeuerKursChart = KursChart_uebernehmen()
            If NeuerKursChart.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                Fehler.Anzeige("ERROR", "Image2_Click", "Favorit konnte nicht gespeichert werden")
            Else
                KursCharts_auflisten()
            End If
        Else
            Kategorie_fehlt()
        End If
    End Sub


    Public Sub KursCharts_auflisten()
        LbKursliste.Items.Clear()
        Dim Liste As List(Of FIMANKursCharts) = FIMANKursCharts.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If Liste.Count > 0 Then
            For Each lbi In Liste
                Dim lb_Gruppenname As String = ""
                Dim KK As New FIMANKursKategorien
                ' One extra read per favourite. If the category no longer exists, the entry still
                ' shows, with empty brackets, e.g. "Name ()".
                If KK.Read(lbi.KATEGORIE, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    lb_Gruppenname = KK.Name
                End If
                ' ItemID holds the favourite's Nr, which List1_Click reads back.
                LbKursliste.Items.Add(New ObteNix.ListBoxItem(lbi.Name + " (" + lb_Gruppenname + ")", lbi.Nr))
            Next
        End If
        MenuepunkteAuflisten(False, True)
        Ribbon1.ActiveTab = RtModul
    End Sub

    Private Sub List1_Click(sender As Object, e As EventArgs) Handles LbKursliste.Click
        If LbKursliste.SelectedIndex < 0 Then Exit Sub

        Dim lbi As ObteNix.ListBoxItem = CType(LbKursliste.Items(LbKursliste.SelectedIndex), ObteNix.ListBoxItem)
        MInt_aendern_Charts = CInt(lbi.ItemID)

        Dim Betrag As New FIMANKursCharts
        If Betrag.Read(MInt_aendern_Charts, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
            TxtGesellschaft.Text = Betrag.Name
            txtWKN.Text = Betrag.WKN
            Check1.Checked = Betrag.AUTOSTART
            Check2.Checked = Betrag.VORDERGRUND

            MInt_KursCharts_Update = Betrag.UPDATEVARIANTE
            Select Case Betrag.UPDATEVARIANTE
                Case 0
                    Option10.Checked = True
                Case 1
                    Option11.Checked = True
                Case 2
                    Option12.Checked = True
                Case 3
                    Option13.Checked = True
            End Select

            ' Str reserves a leading space for the sign, so 30 days shows as " 30".
            txtZeitraumTage.Text = Str(Val(Betrag.DAUER_TAGE))
            MInt_KursCharts_Intraday = Betrag.Intraday
            Select Case Betrag.Intraday
                Case 0
                    Option20.Checked = True
                Case 1
                    Option21.Checked = True
            End Select

            If CboKategorien.Items.Count > 0 Then
                For lauf = 0 To CboKategorien.Items.Count - 1
                    Dim KatB As ObteNix.ListBoxItem
                    KatB = CType(CboKategorien.Items(lauf), ObteNix.ListBoxItem)
                    If CInt(KatB.ItemID) = Betrag.KATEGORIE Then
                        CboKategorien.SelectedIndex = lauf
                    End If
                Next
            End If
            'může nastat: pokud skupina aktuálního záznamu již není v tabulce kategorie k dispozici, pak se nenastaví, zůstává první v pořadí seznamu kategorií
            'to je ok.. uživatel to vidí a pak mu to nevadí
            MenuepunkteAuflisten(True, True)
            Ribbon1.ActiveTab = RtModul
        End If
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs)
        Hinzufuegen()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs)
        Aendern()
    End Sub

    Private Sub Aendern()
        If CboKategorien.SelectedIndex >= 0 Then
            Dim NeuerKursChart As New FIMANKursCharts
            NeuerKursChart = KursChart_uebernehmen()
            ' Overwrites the record picked by the last list click, not a new one.
            NeuerKursChart.Nr = MInt_aendern_Charts

            If NeuerKursChart.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                Fehler.Anzeige("ERROR", "btnAendern_Click", "Favorit konnte nicht geändert werden")
            Else
                KursCharts_auflisten()
            End If
        Else
            Kategorie_fehlt()
        End If
    End Sub


    Public Sub Hinzufuegen()
        If CboKategorien.SelectedIndex >= 0 Then
            Dim NeuerKursChart As New FIMANKursCharts
            NeuerKursChart = KursChart_uebernehmen()
            If NeuerKursChart.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                Fehler.Anzeige("ERROR", "FavoritenListe_hinzufuegen", "Favorit konnte nicht gespeichert werden")
            Else
                KursCharts_auflisten()
            End If
        Else
            Kategorie_fehlt()
        End If
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs)
        Loeschen()
    End Sub

    Public Sub Loeschen()
        Dim REspons As Integer = MsgBox("Wollen Sie diesen Wert wirklich löschen ?", MsgBoxStyle.YesNo, "löschen")
        ' 6 is the Yes result of MsgBox. Any other answer leaves the record untouched.
        If REspons = 6 Then
            Dim KursChart As New FIMANKursCharts
            ' Only Nr is needed for Delete. It is the favourite from the last list click.
            KursChart.Nr = MInt_aendern_Charts
            If KursChart.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                Fehler.Anzeige("ERROR", "AktienFavoritenCharts_loeschen", "Wert konnte nicht gelöscht werden")
            Else
                KursCharts_auflisten()
            End If
        End If
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Kursfavoriten_Einst")
    End Sub

    Private Sub btnZeitraumSetzen_Click(sender As Object, e As EventArgs) Handles btnZeitraumSetzen.Click
        ' Reads every favourite from the database rather than from the list box, so the chosen
        ' duration is applied to all of them.
        Dim Liste As List(Of FIMANKursCharts) = FIMANKursCharts.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If Liste.Count > 0 Then
            For Each lbi In Liste
                lbi.DAUER_TAGE = HelperModul.ConvertToInteger(txtZeitraumTage.Text)
                ' A failed Change reports an error and the loop goes on with the remaining
                ' favourites. The list is reloaded either way.
                If lbi.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("ERROR", "btnZeitraumSetzen_Click", "Favorit konnte nicht angepaßt werden")
                End If
            Next
        End If
        KursCharts_auflisten()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because it styles controls created there.
        FarbenFestlegen()
    End Sub

    Private Sub Infos_anzeigen()
        PanInfos.Visible = True
        PanKurslisten.Visible = False
        MenuepunkteAuflisten(False, False)
    End Sub

    Private Sub Charts_verwalten()
        PanKurslisten.Visible = True
        PanInfos.Visible = False
        MenuepunkteAuflisten(False, True)
        Ribbon1.ActiveTab = RtModul
    End Sub

    Public Sub Module_beenden()
        Me.Close()
    End Sub

    Private Sub lbKursliste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbKursliste.SelectedIndexChanged
    End Sub

    Private Sub BtnAktienAuswahl_Click(sender As Object, e As EventArgs) Handles BtnAktienAuswahl.Click
        Dim A1Name As FIMANAktienName
        A1Name = Aktien_Modul.Aktien_Auswahl_Show()
        TxtGesellschaft.Text = A1Name.AKTIE
        ' The stock's number is kept as text in Tag. Neu clears it together with the name.
        TxtGesellschaft.Tag = A1Name.NR.ToString
    End Sub

    Private Sub BtnBeenden_Click(sender As Object, e As EventArgs) Handles BtnBeenden.Click
        Module_beenden()
    End Sub

    Private Sub BtnNeu_Click(sender As Object, e As EventArgs) Handles BtnNeu.Click
        Neu()
    End Sub

    Private Sub BtnHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnHinzufuegen.Click
        Hinzufuegen()
    End Sub

    Private Sub BtnAendern_Click(sender As Object, e As EventArgs) Handles BtnAendern.Click
        Aendern()
    End Sub

    Private Sub BtnLoeschen_Click(sender As Object, e As EventArgs) Handles BtnLoeschen.Click
        Loeschen()
    End Sub

    Private Sub RbCharts_Click(sender As Object, e As EventArgs) Handles RbCharts.Click
        Charts_verwalten()
    End Sub

    Private Sub RbInfos_Click(sender As Object, e As EventArgs)
        Infos_anzeigen()
    End Sub

    Public Sub Neu()

        ' Only the fields are cleared. The stored favourites and the selected list entry are not
        ' touched.
        TxtGesellschaft.Text = ""
        TxtGesellschaft.Tag = ""
        CboKategorien.Text = ""
        txtWKN.Text = ""
        txtZeitraumTage.Text = ""
        Option10.Checked = True
        MInt_KursCharts_Update = 0
        ' Hides Change and Delete, so a cleared form can only be added as a new favourite.
        MenuepunkteAuflisten(False, True)
    End Sub
End Class
