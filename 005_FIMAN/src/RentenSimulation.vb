Imports System.Windows.Forms
Imports FIMANFassade
Imports FIMANHost
Imports FIMANKonstante
Imports ObteNix

''' <summary>
''' Window for the pension simulation. It computes the monthly amount from earnings points and three
''' selectable factors, and keeps named simulations per client in the database.
''' </summary>
Public Class RentenSimulation

    Private tp As TabPage = New TabPage(My.Resources.SpracheRessource.strRentenUebersicht)
    Private pForm As Hauptmenue_MDIForm
    Private MBoo_Berechnung_laeuft As Boolean = False
    Private PrintListView As PrintListView = New PrintListView
    Private MInt_aendern As Integer

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    ''' <summary>
    ''' Applies the shared view styling to the form and each input control.
    ''' </summary>
    Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        'HINTERGRUND
        HintergrundAnpassungForm(Me, FormArt.Ansicht)

        'SCHRIFT
        SchriftanpassungenAlle(Me, FormArt.Ansicht)

        'LISTBOXEN
        ListBoxAnpassung(LbRentenSimulationen, True, FormArt.Ansicht, BorderStyle.None, FormName.RentenSimulationen)
        'TEXTBOXEN
        TextBoxAnpassung(TxtBezeichnung, FormArt.Ansicht)
        TextBoxAnpassung(TxtEntgeltpunkte, FormArt.Ansicht)

        'CHECKBOXEN
        CheckBoxAnpassung(ChkRentenuebersicht, FormArt.Ansicht)

        'COMBOBOXEN
        ComboBoxAnpassung(CbJahr, FormArt.Ansicht)
        ComboBoxAnpassung(CBRentenfaktor, FormArt.Ansicht)
        ComboBoxAnpassung(CBZugangsfaktor, FormArt.Ansicht)
        ComboBoxAnpassung(CBRentenwert, FormArt.Ansicht)

        'PANEL
        PanelAnpassung(PanSimulation, FormArt.Ansicht, BorderStyle.FixedSingle)

        'DATETIMEPICKER
        DateTimePickerAnpassung(DtpBerechnung, FormArt.Ansicht)

    End Sub

    Private Sub TxtEntgeltpunkte_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtEntgeltpunkte.TextChanged
        Berechnen()
    End Sub

    ''' <summary>
    ''' Called on every change of input. The amount is always derived from the current selections,
    ''' never from stored values.
    ''' </summary>
    Public Sub Berechnen()
        Dim Entgeltpunkte As Double = Helper.ConvertToDouble(TxtEntgeltpunkte.Text)
        Dim Rentenwert As Double = 0
        ' Index 0 asks for the West value and index 1 for the East value of the year in CbJahr,
        ' matching the order in Rentenwerte_auflisten.
        Select Case CBRentenwert.SelectedIndex 'Rentenwert je Jahr
            Case 0
                Rentenwert = Rente.Rentenwert_je_Jahr(CbJahr.Text, True)
            Case 1
                Rentenwert = Rente.Rentenwert_je_Jahr(CbJahr.Text, False)
        End Select

        Dim Rentenfaktor As Double = 0
        ' The case numbers must match the item order in Rentenfaktoren_auflisten. Indices 0 and 1
        ' both yield 1.0, and index 2 halves the amount.
        Select Case CBRentenfaktor.SelectedIndex 'Rentenfaktor
            Case 0
                Rentenfaktor = 1.0
            Case 1
                Rentenfaktor = 1.0
            Case 2
                Rentenfaktor = 0.5
        End Select

        Dim Zugangsfaktor As Double = 0
        ' The case numbers must match the item order in Zugangsfaktor_auflisten, where each step
        ' is six months earlier retirement.
        Select Case CBZugangsfaktor.SelectedIndex 'Zugangsfaktor
            Case 0
                Zugangsfaktor = 1.0
            Case 1
                Zugangsfaktor = 0.98
            Case 2
                Zugangsfaktor = 0.96
            Case 3
                Zugangsfaktor = 0.95
            Case 4
                Zugangsfaktor = 0.93
            Case 5
                Zugangsfaktor = 0.91
            Case 6
                Zugangsfaktor = 0.89
            Case 7
                Zugangsfaktor = 0.87
            Case 8
                Zugangsfaktor = 0.86
        End Select

        ' Example: 40 points, early-retirement factor 0.95, a pension value of 30.00 and pension
        ' type factor 1.0 give 40 * 0.95 * 30.00 * 1.0 = 1140.00. A combo box with no selection
        ' leaves its factor at 0, so the result is 0.
        Dim dblHoehe As Double = (Entgeltpunkte * Zugangsfaktor) * Rentenwert * Rentenfaktor
        LblMonatlicheRentenhoehe.Text = Helper.Zahlformat(dblHoehe, ZAHLFORMAT_ART.WAEHRUNG, True, True, 2)
    End Sub

    Private Sub TxtZugangsfaktor_TextChanged(sender As System.Object, e As System.EventArgs)
        Berechnen()
    End Sub

    Private Sub TxtRentenartfaktor_TextChanged(sender As System.Object, e As System.EventArgs)
        Berechnen()
    End Sub

    Private Sub TxtAktuellerRentenwert_TextChanged(sender As System.Object, e As System.EventArgs)
        Berechnen()
    End Sub

    Private Sub RentenSimulation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pForm = TabSteuerung(pForm, Me, tp)
        OKON()
        ' While this flag is True, ModulBeenden refuses to close the window.
        MBoo_Berechnung_laeuft = True
        'In den Kopfbereich der Info-Datei wird ein Text in Gelb geschrieben
        Info_Zeile("DEBUG", "--- Die Rentensimulation wurde aufgerufen ---", "", False)

        Neu()
        Auflisten()
        MBoo_Berechnung_laeuft = False
        OKOFF()

    End Sub

    Public Sub ModulBeenden()
        ' Closing is only allowed when no calculation is flagged as running; otherwise the user
        ' gets a notice.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Rentenübersicht",
                  "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Information)
        End If
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Rentensimulation")
    End Sub

    Private Sub RentenSimulation_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        RentenSimulation_SetMode(False)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strRentenSimulation, Modul.Renten, True, pForm, tp)
    End Sub

    Sub RentenSimulation_SetMode(ByVal LBoo_AenderungsModus As Boolean)

        Try
            'Menueband aktualisieren 
            Dim Ansicht As New FIMANAnsicht

            Ansicht.Titel = My.Resources.SpracheRessource.strRentenSimulation
            Ansicht.TabStart = True

            'Gruppe Modul 
            Ansicht.GroupModul = True
            Ansicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
            'Gruppe Editieren
            Ansicht.GroupEditieren = True
            Ansicht.GroupEditierenNeu = True
            Ansicht.GroupEditierenHinzufuegen = True
            ' Change and delete are enabled only in change mode, which Anzeigen turns on after a
            ' record was read. Activated and Auflisten switch it off again.
            Ansicht.GroupEditierenAendern = LBoo_AenderungsModus
            Ansicht.GroupEditierenLoeschen = LBoo_AenderungsModus

            'Aktion
            Ansicht.GroupAktionen = True
            Ansicht.GroupAktion1 = True
            Ansicht.GroupAktion2 = False
            Ansicht.GroupAktion3 = False
            Ansicht.GroupAktion4 = False
            Ansicht.GroupAktion5 = False
            Ansicht.GroupAktion6 = False
            Ansicht.GroupAktion7 = False
            Ansicht.GroupAktion8 = False
            Ansicht.GroupAktion9 = False
            Ansicht.GroupAktion10 = False

            'Gruppe Ausgabe
            Ansicht.GroupAnsichtDrucken = False
            'Gruppe Hilfe
            Ansicht.GroupHilfe = True
            Ansicht.Assistent = False

            'Aktionen beschriften
            Ansicht.TextAktion1 = "Musterbeträge"
            Ansicht.TextAktion2 = ""
            Ansicht.TextAktion3 = ""
            Ansicht.TextAktion4 = ""
            Ansicht.TextAktion5 = ""
            Ansicht.TextAktion6 = ""
            Ansicht.TextAktion7 = ""
            Ansicht.TextAktion8 = ""
            Ansicht.TextAktion9 = ""
            Ansicht.TextAktion10 = ""

            'AKTUALISIEREN
            Ansicht.GroupAktualisieren = True

            Ansicht.TextNeu = "neue Simulation"
            Ansicht.TextHinzufuegen = "hinzufügen"
            Ansicht.TextAendern = "ändern"
            Ansicht.TextLoeschen = "löschen"
            If Not LBoo_AenderungsModus Then 'Falls keine Zeile ausgewählt ist, dann Wechsle in den Hinzufügen Modus
                Ansicht.GroupEditierenAendern = False
                Ansicht.GroupEditierenLoeschen = False
            Else
                Ansicht.GroupEditierenAendern = True
                Ansicht.GroupEditierenLoeschen = True
            End If

            Hauptmenue_MDIForm.SetMode(Ansicht)
            '------------------------------------------------------
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Rentensimulation_MenuItemActivated", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Auflisten()

        Try
            LbRentenSimulationen.Items.Clear()
            Dim list As List(Of FIMANRentensimulation) = FIMANRentensimulation.ReadListe(GSQLServer, GMandant)

            For Each rs As FIMANRentensimulation In list
                ' The list item carries the record number as ItemID; Anzeigen, Aendern and
                ' Loeschen read the record back through it.
                LbRentenSimulationen.Items.Add(New ListBoxItem(rs.Bezeichnung, rs.NR))
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Vermögensspiegel_Laden", ex, ex.Message, True, True, False)
        End Try

        ' After every reload the menu returns to add mode, even if loading failed.
        RentenSimulation_SetMode(False)
    End Sub

    Public Sub Mustereintraege()
        'Registerkarte Renten
        'Darstellung der Musterbeträge Rentenart, Zugangsfaktor,Rentenfaktor und aktueller Rentenwert
        TxtEntgeltpunkte.Text = "40"
        Zugangsfaktor_auflisten()
        Rentenwerte_auflisten()
        Rentenfaktoren_auflisten()

    End Sub

    Public Sub Rentenwerte_auflisten()
        CBRentenwert.Items.Clear()
        CBRentenwert.Items.Add("West: " + Rente.Rentenwert_je_Jahr(CbJahr.Text, True).ToString)
        CBRentenwert.Items.Add("Ost : " + Rente.Rentenwert_je_Jahr(CbJahr.Text, False).ToString)
        ' Selecting index 0 fires SelectedIndexChanged and thus Berechnen. While the other lists
        ' are being rebuilt, intermediate results can be 0; only the last call counts.
        CBRentenwert.SelectedIndex = 0
    End Sub

    Public Sub Rentenfaktoren_auflisten()
        CBRentenfaktor.Items.Clear()
        CBRentenfaktor.Items.Add("Renten wegen Alters 1.0")
        CBRentenfaktor.Items.Add("Renten wegen voller Erwerbsminderung 1.0")
        CBRentenfaktor.Items.Add("Renten wegen teilweiser Erwerbsminderung 0.5")
        CBRentenfaktor.SelectedIndex = 0
    End Sub

    Public Sub Zugangsfaktor_auflisten()
        CBZugangsfaktor.Items.Clear()
        CBZugangsfaktor.Items.Add("1.00 (Regelaltersgrenze)")
        CBZugangsfaktor.Items.Add("0.98 (6 Monate früher)")
        CBZugangsfaktor.Items.Add("0.96 (12 Monate früher)")
        CBZugangsfaktor.Items.Add("0.95 (18 Monate früher)")
        CBZugangsfaktor.Items.Add("0.93 (24 Monate früher)")
        CBZugangsfaktor.Items.Add("0.91 (30 Monate früher)")
        CBZugangsfaktor.Items.Add("0.89 (36 Monate früher)")
        CBZugangsfaktor.Items.Add("0.87 (42 Monate früher)")
        CBZugangsfaktor.Items.Add("0.86 (48 Monate früher)")
        CBZugangsfaktor.SelectedIndex = 0
    End Sub

    Public Sub Jahre_auflisten()
        CbJahr.Items.Clear()
        ' Only these years are offered. The current year set by Neu or a stored year may lie
        ' outside this range, because the combo box also accepts typed text of up to four
        ' characters.
        For i As Integer = 2018 To 2023
            CbJahr.Items.Add(i.ToString.Trim)
        Next

        CBZugangsfaktor.SelectedIndex = 0
    End Sub

    Public Sub aktualisieren()
        Auflisten()
    End Sub

    Public Sub Hilfe_Assistent()
        Dim NeuerAssistent As New AssistentAllgemein
        Dim AssistentName As String = "Rentensimulation"

        NeuerAssistent.ModulName = "Assistent für '" & AssistentName & "'"
        NeuerAssistent.ModulVerwendung = "'" & AssistentName & "' verwenden"
        NeuerAssistent.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & AssistentName & "'"
        NeuerAssistent.Info = "In der Rentensimulation wird eine " & "Rente berechnet, simuliert."
        NeuerAssistent.OfflineHilfe = "OFFLINE_HILFE_Rente"
        NeuerAssistent.Show()
        Vordergrund(NeuerAssistent, VordergrundArt.BringToFront)
    End Sub

    Public Sub drucken()
        Noch_Nicht_Planung("Die Druckfunktion ist in Planung")
    End Sub

    Private Sub CBRentenfaktor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBRentenfaktor.SelectedIndexChanged
        Berechnen()
    End Sub

    Private Sub CBRentenwert_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBRentenwert.SelectedIndexChanged
        Berechnen()
    End Sub

    Private Sub CBZugangsfaktor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBZugangsfaktor.SelectedIndexChanged
        Berechnen()
    End Sub

    Private Sub CbJahr_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CbJahr.SelectedIndexChanged
        Jahresangabe_aktualisieren()
    End Sub

    Private Sub LbRentenSimulationen_Click(sender As System.Object, e As System.EventArgs) Handles LbRentenSimulationen.Click
        Anzeigen()
    End Sub

    Public Sub Anzeigen()

        Dim RS As New FIMANRentensimulation
        ' With no row selected, nothing is loaded and the input fields keep their content.
        If LbRentenSimulationen.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim item As ListBoxItem = CType(LbRentenSimulationen.Items(LbRentenSimulationen.SelectedIndex), ListBoxItem)
        Dim rs_NR As Integer = item.ItemID

        ' If the record cannot be read, the fields and the menu mode stay unchanged.
        If RS.Read(rs_NR, GSQLServer, GMandant) Then
            TxtBezeichnung.Text = RS.Bezeichnung
            TxtEntgeltpunkte.Text = RS.Entgeltpunkte.ToString
            ' Setting the year fires CbJahr.TextChanged, which rebuilds all three factor lists and
            ' resets them to index 0. So the stored indices must be assigned after the year, or
            ' the year change would overwrite them.
            CbJahr.Text = RS.Jahr
            ' The record stores list positions, not factor values. Reordering the items in the
            ' *_auflisten methods changes the meaning of every saved simulation.
            CBRentenfaktor.SelectedIndex = RS.Rentenfaktor
            CBZugangsfaktor.SelectedIndex = RS.Zugangsfaktor
            CBRentenwert.SelectedIndex = RS.Rentenwert
            ChkRentenuebersicht.Checked = RS.Rentenuebersicht
            DtpBerechnung.Value = RS.Datum

            RentenSimulation_SetMode(True)
        End If


    End Sub

    Public Sub Hinzufuegen()

        Dim RS As New FIMANRentensimulation

        ' The factor fields are saved as list positions, matching how Anzeigen restores them.
        RS.Bezeichnung = TxtBezeichnung.Text
        RS.Entgeltpunkte = ConvertToDouble(TxtEntgeltpunkte.Text)
        RS.Jahr = CbJahr.Text
        RS.Rentenfaktor = CBRentenfaktor.SelectedIndex
        RS.Zugangsfaktor = CBZugangsfaktor.SelectedIndex
        RS.Rentenwert = CBRentenwert.SelectedIndex
        RS.Rentenuebersicht = ChkRentenuebersicht.Checked
        RS.Datum = DtpBerechnung.Value

        ' On success the input is reset and the list reloaded; on failure the input stays for
        ' another attempt.
        If RS.Add(GSQLServer, GMandant) Then
            Neu()
            Auflisten()
        Else
            Fehler.Anzeige("ERROR", "Rentensimulation_Hinzufügen", "Die Rentensimulation konnte nicht gespeichert werden", True, True, False)
        End If

    End Sub

    Public Sub Aendern()
        ' Relies on a selected row, which the menu only offers after Anzeigen succeeded.
        Dim ZeilenIndex As Integer = LbRentenSimulationen.SelectedIndex
        Dim item As ListBoxItem = CType(LbRentenSimulationen.Items(ZeilenIndex), ListBoxItem)
        Dim RS_Nr As Integer = item.ItemID

        ' A record number of 0 or less is not stored, so nothing is changed.
        If RS_Nr <= 0 Then
            Exit Sub
        End If

        Dim RS As New FIMANRentensimulation

        RS.NR = RS_Nr
        RS.Bezeichnung = TxtBezeichnung.Text
        RS.Entgeltpunkte = ConvertToDouble(TxtEntgeltpunkte.Text)
        RS.Jahr = CbJahr.Text
        RS.Rentenfaktor = CBRentenfaktor.SelectedIndex
        RS.Zugangsfaktor = CBZugangsfaktor.SelectedIndex
        RS.Rentenwert = CBRentenwert.SelectedIndex
        RS.Rentenuebersicht = ChkRentenuebersicht.Checked
        RS.Datum = DtpBerechnung.Value

        If RS.Change(GSQLServer, GMandant) Then
            'gesamtes Listview neu anzeigen
            Neu()
            Auflisten()
        Else
            Fehler.Anzeige("ERROR", "Rentensimulation_Aendern", "Die Rentensimulation konnte nicht geändert werden", True, True, False)
        End If

    End Sub

    Public Sub Neu()
        'Kopfdaten in die entsprechenden Controls einfügen

        Rentenwerte_auflisten()
        Rentenfaktoren_auflisten()
        Zugangsfaktor_auflisten()
        Jahre_auflisten()

        TxtBezeichnung.Text = ""
        TxtEntgeltpunkte.Text = ""
        ' This fires CbJahr.TextChanged, which fills the factor lists again and recalculates for
        ' the current year.
        CbJahr.Text = Now.Year.ToString

    End Sub

    Public Sub Loeschen()
        Dim Meldung As Integer = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        ' 6 is the value of MsgBoxResult.Yes; any other answer cancels the deletion.
        If Meldung <> 6 Then
            TxtBezeichnung.Focus()
            Exit Sub
        End If

        Dim ZeilenIndex As Integer = LbRentenSimulationen.SelectedIndex

        Dim item As ListBoxItem = CType(LbRentenSimulationen.Items(ZeilenIndex), ListBoxItem)
        Dim RS_Nr As Integer = item.ItemID

        ' Without a valid record number, nothing is deleted.
        If RS_Nr <= 0 Then
            TxtBezeichnung.Focus()
            Exit Sub
        End If

        Try
            Dim RS As New FIMANRentensimulation
            RS.NR = RS_Nr
            If Not RS.Delete(GSQLServer, GMandant) Then
                Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Rentensimulation_loeschen", "Der Datensatz konnte nicht gelöscht werden", True, True, False)
            Else
                'Listview neu ausgeben
                Auflisten()
                'Die Felder auf Standard setzen
                Neu()
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Rentensimulation_loeschen", ex, ex.Message, True, True, False)
        End Try

        TxtBezeichnung.Focus()
    End Sub

    Private Sub CbJahr_Click(sender As System.Object, e As System.EventArgs) Handles CbJahr.Click
        Jahresangabe_aktualisieren()
    End Sub

    Private Sub CbJahr_TextChanged(sender As System.Object, e As System.EventArgs) Handles CbJahr.TextChanged
        Jahresangabe_aktualisieren()

    End Sub

    ''' <summary>
    ''' Any change of the year, whether by click, selection or typing, resets the pension value,
    ''' pension type factor and early-retirement factor to their first entry. The amount is then
    ''' recalculated.
    ''' </summary>
    Public Sub Jahresangabe_aktualisieren()

        Zugangsfaktor_auflisten()
        Rentenwerte_auflisten()
        Rentenfaktoren_auflisten()
        Berechnen()
    End Sub


End Class
