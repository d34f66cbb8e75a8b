''' <summary>
''' Stock screen: the items with their stock (sum of the movement quantities), the fields of the
''' chosen item, and its movements with a line to book a new one.
''' </summary>
Public Class Lager_Verwaltung
    Inherits System.Windows.Forms.Form

    Dim tp As New TabPage("Lager")
    Dim pForm As Hauptmenue_MDIForm

    Friend WithEvents LvBestand As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False}
    Friend WithEvents LvBewegungen As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Friend txtBezeichnung As New TextBox With {.Width = 220}
    Friend txtArtikelNummer As New TextBox With {.Width = 120}
    Friend txtKontoSoll As New TextBox With {.Width = 80}
    Friend txtKontoHaben As New TextBox With {.Width = 80}
    Friend txtAnmerkungen As New TextBox With {.Width = 300}
    Friend dtpBewegung As New DateTimePicker With {.Width = 120, .Format = DateTimePickerFormat.Short}
    Friend txtMenge As New TextBox With {.Width = 80}
    Friend txtPreis As New TextBox With {.Width = 80}
    Friend txtBewegungAnmerkung As New TextBox With {.Width = 220}
    Friend WithEvents btnBuchen As New Button With {.Text = "Bewegung buchen", .AutoSize = True}

    Public Sub New()
        Text = "Lager verwalten"
        LvBestand.Columns.Add("Artikelbezeichnung", 220)
        LvBestand.Columns.Add("Artikelnummer", 120)
        LvBestand.Columns.Add("Bestand", 80, HorizontalAlignment.Right)
        LvBestand.Columns.Add("Konto Soll", 80)
        LvBestand.Columns.Add("Konto Haben", 80)
        LvBestand.Columns.Add("Anmerkungen", 300)
        LvBewegungen.Columns.Add("Datum", 100)
        LvBewegungen.Columns.Add("Menge", 80, HorizontalAlignment.Right)
        LvBewegungen.Columns.Add("Preis", 80, HorizontalAlignment.Right)
        LvBewegungen.Columns.Add("Währung", 60)
        LvBewegungen.Columns.Add("Anmerkungen", 300)
        Dim LFlp_Artikel As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .AutoScroll = True}
        LFlp_Artikel.Controls.AddRange(New Control() {New Label With {.Text = "Artikelbezeichnung", .AutoSize = True}, txtBezeichnung,
                                                      New Label With {.Text = "Artikelnr.", .AutoSize = True}, txtArtikelNummer,
                                                      New Label With {.Text = "Soll", .AutoSize = True}, txtKontoSoll,
                                                      New Label With {.Text = "Haben", .AutoSize = True}, txtKontoHaben,
                                                      New Label With {.Text = "Anmerkungen", .AutoSize = True}, txtAnmerkungen})
        Dim LFlp_Bewegung As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .AutoScroll = True}
        LFlp_Bewegung.Controls.AddRange(New Control() {New Label With {.Text = "Datum", .AutoSize = True}, dtpBewegung,
                                                       New Label With {.Text = "Menge", .AutoSize = True}, txtMenge,
                                                       New Label With {.Text = "Preis", .AutoSize = True}, txtPreis,
                                                       New Label With {.Text = "Anmerkung", .AutoSize = True}, txtBewegungAnmerkung, btnBuchen})
        Dim LSpl_Teilung As New SplitContainer With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal}
        LSpl_Teilung.Panel1.Controls.Add(LvBestand)
        LSpl_Teilung.Panel1.Controls.Add(LFlp_Artikel)
        LSpl_Teilung.Panel2.Controls.Add(LvBewegungen)
        LSpl_Teilung.Panel2.Controls.Add(LFlp_Bewegung)
        Controls.Add(LSpl_Teilung)
    End Sub

    Private Sub Lager_Verwaltung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Liste_fuellen()
    End Sub

    Private Sub Lager_Verwaltung_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim LMen_Anzeige As New FIMANAnsicht
        LMen_Anzeige.Titel = "Lager verwalten"
        LMen_Anzeige.TabStart = True
        LMen_Anzeige.GroupModul = True
        LMen_Anzeige.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LMen_Anzeige.GroupEditieren = True
        LMen_Anzeige.GroupEditierenNeu = True
        LMen_Anzeige.GroupEditierenHinzufuegen = True
        LMen_Anzeige.GroupEditierenAendern = True
        LMen_Anzeige.GroupEditierenLoeschen = True
        LMen_Anzeige.TextNeu = "neuer Artikel"
        LMen_Anzeige.TextHinzufuegen = "Artikel hinzufügen"
        LMen_Anzeige.TextAendern = "Artikel ändern"
        LMen_Anzeige.TextLoeschen = "Artikel löschen"
        LMen_Anzeige.GroupAktionen = True
        LMen_Anzeige.GroupAktion1 = True
        LMen_Anzeige.TextAktion1 = "Bewegung buchen"
        LMen_Anzeige.GroupAktualisieren = True
        LMen_Anzeige.Assistent = True
        Hauptmenue_MDIForm.SetMode(LMen_Anzeige)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige("Lager verwalten", Modul.Lager_Modul, True, pForm, tp)
    End Sub

    Private Sub Lager_Verwaltung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>Lists all items with their stock; the movements of the chosen item follow.</summary>
    Public Sub Liste_fuellen()
        Try
            LvBestand.Items.Clear()
            LvBewegungen.Items.Clear()
            For Each LBestand As FENROLORLagerBestand In FENROLORLagerBestand.readListe(GSQLServer, "%", GMandant)
                Dim LDou_Bestand As Double = 0
                For Each LBewegung As FENROLORLagerBewegung In FENROLORLagerBewegung.readListe(GSQLServer, LBestand.NR, GMandant)
                    LDou_Bestand += LBewegung.BewegungMenge
                Next
                Dim LItem As New ListViewItem(New String() {LBestand.Bezeichnung, LBestand.ArtikelNummer, Format(LDou_Bestand, "0.##"),
                                                            LBestand.KONTO_SOLL, LBestand.KONTO_HABEN, LBestand.ANMERKUNGEN}) With {.Tag = LBestand.NR}
                LvBestand.Items.Add(LItem)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Lager_Verwaltung/Liste_fuellen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LvBestand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvBestand.SelectedIndexChanged
        Dim LInt_Nr As Integer = Get_Tag(LvBestand)
        If LInt_Nr = 0 Then Exit Sub
        Dim LBestand As New FENROLORLagerBestand
        If LBestand.read(LInt_Nr, GMandant, GSQLServer) Then
            txtBezeichnung.Text = LBestand.Bezeichnung
            txtArtikelNummer.Text = LBestand.ArtikelNummer
            txtKontoSoll.Text = LBestand.KONTO_SOLL
            txtKontoHaben.Text = LBestand.KONTO_HABEN
            txtAnmerkungen.Text = LBestand.ANMERKUNGEN
        End If
        LvBewegungen.Items.Clear()
        For Each LBewegung As FENROLORLagerBewegung In FENROLORLagerBewegung.readListe(GSQLServer, LInt_Nr, GMandant)
            LvBewegungen.Items.Add(New ListViewItem(New String() {Format(LBewegung.BewegungDatum, "dd.MM.yyyy"), Format(LBewegung.BewegungMenge, "0.##"),
                                                                 Format(LBewegung.BewegungPreis, "0.00"), LBewegung.Waehrung, LBewegung.Anmerkungen}))
        Next
    End Sub

    Private Function Bestand_aus_Feldern() As FENROLORLagerBestand
        Return New FENROLORLagerBestand With {.Bezeichnung = txtBezeichnung.Text, .ArtikelNummer = txtArtikelNummer.Text, .KONTO_SOLL = txtKontoSoll.Text,
                                              .KONTO_HABEN = txtKontoHaben.Text, .ANMERKUNGEN = txtAnmerkungen.Text, .DATUM_ANLAGE = Now}
    End Function

    Public Sub Lager_neu()
        LvBestand.SelectedItems.Clear()
        For Each LTxt As TextBox In New TextBox() {txtBezeichnung, txtArtikelNummer, txtKontoSoll, txtKontoHaben, txtAnmerkungen}
            LTxt.Text = ""
        Next
        LvBewegungen.Items.Clear()
        txtBezeichnung.Focus()
    End Sub

    Public Sub Lager_hinzufuegen()
        If Trim(txtBezeichnung.Text) = "" Then
            Agenten_Speak("Lager", "Bitte eine Bezeichnung eingeben.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If
        If Bestand_aus_Feldern().add(GMandant, GSQLServer) Then Liste_fuellen()
    End Sub

    Public Sub Lager_aendern()
        Dim LInt_Nr As Integer = Get_Tag(LvBestand)
        If LInt_Nr = 0 Then
            Agenten_Speak("Lager", "Bitte zuerst einen Artikel auswählen.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If
        Dim LBestand As New FENROLORLagerBestand
        If LBestand.read(LInt_Nr, GMandant, GSQLServer) Then
            Dim LNeu As FENROLORLagerBestand = Bestand_aus_Feldern()
            LNeu.DATUM_ANLAGE = LBestand.DATUM_ANLAGE
            If LNeu.change(LInt_Nr, GMandant, GSQLServer) Then Liste_fuellen()
        End If
    End Sub

    ''' <summary>Deletes the chosen item together with its movements, after asking.</summary>
    Public Sub Lager_loeschen()
        Dim LInt_Nr As Integer = Get_Tag(LvBestand)
        If LInt_Nr = 0 Then Exit Sub
        If MsgBox("Soll der Artikel '" & LvBestand.SelectedItems(0).Text & "' mit allen Bewegungen gelöscht werden?", MsgBoxStyle.YesNo, "Lager") = MsgBoxResult.Yes Then
            If FENROLORLagerBestand.delete(LInt_Nr, GSQLServer, GMandant) Then
                Lager_neu()
                Liste_fuellen()
            End If
        End If
    End Sub

    ''' <summary>Books the movement line for the chosen item: a positive quantity adds to the stock, a negative one takes from it.</summary>
    Public Sub Bewegung_buchen()
        Dim LInt_Nr As Integer = Get_Tag(LvBestand)
        If LInt_Nr = 0 Or Not IsNumeric(txtMenge.Text) Then
            Agenten_Speak("Lager", "Bitte einen Artikel auswählen und eine Menge eingeben.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If
        Dim LBewegung As New FENROLORLagerBewegung With {.NR_Bestand = LInt_Nr, .BewegungDatum = dtpBewegung.Value.Date, .BewegungMenge = CDbl(txtMenge.Text),
                                                        .BewegungPreis = ConvertToDouble(txtPreis.Text), .Waehrung = FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr),
                                                        .Anmerkungen = txtBewegungAnmerkung.Text}
        If LBewegung.Add(GSQLServer, GMandant) Then
            txtMenge.Text = ""
            txtPreis.Text = ""
            txtBewegungAnmerkung.Text = ""
            Dim LInt_Index As Integer = LvBestand.SelectedItems(0).Index
            Liste_fuellen()
            If LInt_Index < LvBestand.Items.Count Then LvBestand.Items(LInt_Index).Selected = True
        End If
    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click
        Bewegung_buchen()
    End Sub

    Public Sub Modul_beenden()
        Close()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Lager")
    End Sub

    Public Sub Hilfe_Assistent()
        Dim Ass As New AssistentAllgemein
        Ass.ModulName = "Assistent für 'Lager'"
        Ass.ModulVerwendung = "'Lager' verwenden"
        Ass.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Lager'"
        Ass.Info = "Oben stehen Ihre Artikel mit dem aktuellen Bestand. Wählen Sie einen Artikel, um seine Bewegungen zu sehen, und buchen Sie unten Zugänge (positive Menge) oder Abgänge (negative Menge)."
        Ass.OfflineHilfe = "OFFLINE_HILFE_Lager"
        Ass.Show()
        Vordergrund(Ass, VordergrundArt.BringToFront)
    End Sub

End Class
