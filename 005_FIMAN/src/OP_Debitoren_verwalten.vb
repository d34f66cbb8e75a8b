Imports CalendarLibrary
Imports FIMAN_Konstante
Imports FIMANFassade


Public Class OP_Debitoren_verwalten

    Dim tp As New TabPage(My.Resources.SpracheRessource.strOffenePostenDebitoren)
    Private pForm As Hauptmenue_MDIForm
    Dim MInt_Anzahl As Integer
    Dim PrintListView As New PrintListView
    Dim MBoo_Berechnung_laeuft As Boolean = False

    Dim MBoo_AenderungsModus As Boolean = False

    ''' <summary>
    ''' The menu state is applied again on every activation, so returning from another module
    ''' restores the buttons that match MBoo_AenderungsModus.
    ''' </summary>
    Private Sub OP_Debitoren_verwalten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        OPD_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strOPD, Modul.mOPD, True, pForm, tp)
    End Sub

    Sub OPD_SetMode()
        Dim SetModeAnsicht As New FIMANAnsicht

        With SetModeAnsicht
            .Titel = My.Resources.SpracheRessource.strOPD
            .TabStart = True
            .GroupModul = True
            .TextExit = My.Resources.SpracheRessource.strModulBeenden

            .GroupEditieren = True
            .GroupEditierenNeu = True
            .GroupEditierenHinzufuegen = True
            .GroupAktionen = False
            .GroupAktualisieren = True
            .Assistent = True

            .TextNeu = "neue Offene Posten beginnen"
            .TextHinzufuegen = "Offene Posten hinzufügen"
            .TextAendern = "bestehende Offene Posten ändern"
            .TextLoeschen = "bestehende Offene Posten löschen"
        End With

        ' Ändern and Löschen are offered only after a record has been loaded, since both act on
        ' the focused row's Nr.
        If MBoo_AenderungsModus = False Then
            SetModeAnsicht.GroupEditierenAendern = False
            SetModeAnsicht.GroupEditierenLoeschen = False
        Else
            SetModeAnsicht.GroupEditierenAendern = True
            SetModeAnsicht.GroupEditierenLoeschen = True
        End If

        'mit ModulName und setMode Events durchführen und Daten aktualisieren
        Call Hauptmenue_MDIForm.SetMode(SetModeAnsicht)
    End Sub

    Private Sub OP_Debitoren_verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The key "OPD" must match the one used by SpaltenBreite_laden_Tabelle in Load.
        Call SpaltenBreite_speichern_Tabelle("OPD", lvForderungen)

        ' This removes the tab page that TabSteuerung added in Load.
        Call TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub Aktualisieren()
        Call Debitoren_list()
        MBoo_AenderungsModus = False
        Call OPD_SetMode()
    End Sub

    Sub FarbenFestlegen()

        Me.DoubleBuffered = True
        Call HintergrundAnpassungForm(Me, FormArt.Beschriftung)
        Call SchriftanpassungenAlle(Me, FormArt.Beschriftung)

        Me.TabPage1.BackColor = Tablet_Backcolor(FormArt.Beschriftung)
        Me.TabPage2.BackColor = Tablet_Backcolor(FormArt.Beschriftung)
        Me.TabPage3.BackColor = Tablet_Backcolor(FormArt.Beschriftung)

        Call ListViewAnpassung(lvAlleForderungen, False, FormArt.Beschriftung, False, False, Nothing)
        Call ListViewAnpassung(lvForderungen, False, FormArt.Beschriftung, False, False, Nothing)
        Call ButtonAnpassung(btnBuchen, FormArt.Beschriftung, False)
        Call ButtonAnpassung(btnKalender, FormArt.Beschriftung, True)
        Call ButtonAnpassung(btnTerminverwaltung, FormArt.Beschriftung, True)
        Call ButtonAnpassung(btnZahlungseingang, FormArt.Beschriftung, False)
        Call ButtonAnpassung(BtnAdresse, FormArt.Beschriftung, True)

    End Sub

    Private Sub OP_Debitoren_verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim I As Integer

        ' pForm and tp are reused by Activated and FormClosing.
        pForm = TabSteuerung(pForm, Me, tp)

        Call Info_Zeile("INFO", "Offene Posten-Debitoren werden aufgerufen", "", False)
        Call Texte_anzeigen_OP_Debitoren()
        Call Debitoren_list()

        dtpForderungsdatum.Value = Now
        dtpTermindatum.Value = Now

        MBoo_AenderungsModus = False
        ' The form starts in new mode, so Ändern and Löschen stay disabled until a row is clicked.
        Call OPD_SetMode()

        cboMahnstufe.Items.Clear()
        ' Mahnstufe ranges from 0 to 10.
        For I = 0 To 10
            cboMahnstufe.Items.Add(Str(I))
        Next I

        Call SpaltenBreite_laden_Tabelle("OPD", lvForderungen)

        Call OKOFF()

    End Sub


    Public Sub Hilfe_Assistent(LBoo_Assistent_unterdruecken As Boolean)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Offene_Posten")

        ' When the caller asks to suppress the assistant, the INI entry decides. When the caller
        ' passes False, the assistant is always shown.
        If LBoo_Assistent_unterdruecken Then
            LBoo_Assistent_unterdruecken = INIFile.Auslesen("Assistenten", "OP_Debitoren_verwalten_Assistent", False, 4)
        End If

        If LBoo_Assistent_unterdruecken = False Then

            Dim neueHilfe As New AssistentAllgemein

            With neueHilfe
                .ModulName = "Assistent für 'Offene Posten'"
                .ModulVerwendung = "'Offene Posten' verwenden"
                .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Offene Posten'"
                .Info = "In der Saldenliste wird der aktuelle Stand der jeweiligen Konten dargestellt. Es werden immer die Jahressummen angezeigt. Die Gliederung entspricht dem Kontenplan."
                .OfflineHilfe = "OFFLINE_HILFE_Offene_Posten"
                .Show()
                Vordergrund(neueHilfe, HelperModul.VordergrundArt.BringToFront)
            End With
        End If
    End Sub

    Public Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = True Then
            Agenten_Speak("OPD", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        Else
            Me.Close()
        End If
    End Sub

    Public Sub Debitoren_aendern()
        Dim lInt_Nr As Integer

        ' FocusedItem must be set, so a row must have been clicked first. Its Tag holds the record
        ' Nr that Debitoren_list stored.
        lInt_Nr = CInt(CStr(lvForderungen.FocusedItem.Tag))

        ' Debitoren_uebernehmen builds a fresh object with no Nr. Setting Nr here makes Change
        ' write to the selected record.
        Dim lDeb As FIMANOpD = Debitoren_uebernehmen()
        lDeb.Nr = lInt_Nr

        If lDeb.Change(GSQLServer, GMandant) = True Then
            Call Debitoren_neu()
            Call Debitoren_list()
        Else
            Call Agenten_Speak("Forderung speichern", "Die Forderung konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Fehler)
        End If
    End Sub


    Public Sub OPD_loeschen()
        Call Debitoren_loeschen()
        Call Debitoren_list()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)
        Call Debitoren_neu()
    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnKalender.Click

        DatumsAbfrage.ShowDialog()

        If DatumsAbfrage.AbfrageOk = True Then
            dtpTermindatum.Value = DatumsAbfrage.Datum
        End If
    End Sub

    Private Sub Befehl7_Click(sender As Object, e As EventArgs) Handles btnTerminverwaltung.Click

        Dim LStr_Kunde As String
        Dim LStr_Beleg As String
        Dim LDat_Datum As Date
        Dim LDat_Endedatum As Date

        LStr_Kunde = txtAdresse.Text
        LStr_Beleg = txtBeleg.Text
        ' DateValue keeps only the date part of the picker's text.
        LDat_Datum = DateValue(dtpTermindatum.Text)

        FIBU_Modul.OPD_Termine(LStr_Kunde, "", LStr_Beleg, LDat_Datum, LDat_Endedatum)

    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click

        Noch_Nicht_Planung("Diese Funktion ist geplant")

    End Sub

    Sub Texte_anzeigen_OP_Debitoren()

        Bezeichnung11.Text = "Summe"

        Bezeichnung1.Text = "Schuldner"
        Bezeichnung2.Text = "Beleg-Nr."
        Bezeichnung3.Text = "Forderungsdatum"
        Bezeichnung12.Text = "Forderung"

        Label15.Text = "bisherige Buchung"
        Label1.Text = "Mahnstufe"
        Bezeichnung4.Text = "Termin"

        Bemerkungen.Text = "Bemerkungen"

        btnTerminverwaltung.Text = "-> Terminverwaltung"
        btnZahlungseingang.Text = "Zahlungseing. buchen"
        Label18.Text = "OP- Ausgleich"
        btnBuchen.Text = "Buchen"
        lblSchuldner.Text = "Schuldner"

    End Sub
    Private Sub Auto_Sichern()

    End Sub

    Private Sub Debitoren_list()
        Dim LDbl_Summe As Double = 0
        Dim litm As ListViewItem
        Dim LDeb As FIMANOpD
        Dim LLst_Debitoren As List(Of FIMANOpD)

        lvForderungen.Items.Clear()

        LLst_Debitoren = FIMANOpD.ReadListe(GSQLServer, GMandant)
        If LLst_Debitoren.Count > 0 Then

            For Each LDeb In LLst_Debitoren
                litm = New ListViewItem
                litm.Text = LDeb.Adresse
                ' This empty subitem fills ColDummy. The subitem order must follow the columns
                ' Glaeubiger, Dummy, Beleg, Bemerkung, Datum, Restschuld.
                litm.SubItems.Add("")
                litm.SubItems.Add(LDeb.Beleg)
                litm.SubItems.Add(LDeb.Bemerkung)
                litm.SubItems.Add(Format$(LDeb.Termindatum, "dd.MM.yyyy"))

                litm.SubItems.Add(Zahlformat(LDeb.Betrag, ZAHLFORMAT_ART.WAEHRUNGSFORMAT, True, True, 2))
                ' Debitoren_aendern, Debitoren_loeschen and Gitter1_Click read the record Nr back
                ' from this Tag.
                litm.Tag = LDeb.Nr
                litm.ToolTipText = LDeb.Adresse

                lvForderungen.Items.Add(litm)

                ' The sum covers every listed claim. With an empty list the total shows a
                ' formatted 0.
                LDbl_Summe += LDeb.Betrag
            Next
        End If

        Bezeichnung10.Text = Zahlformat(LDbl_Summe, ZAHLFORMAT_ART.WAEHRUNGSFORMAT, True, True, 2)
        Refresh()
    End Sub

    Private Sub Debitoren_loeschen()
        Dim LInt_Nr As Integer
        Dim lResult As Integer

        ' This needs a focused row, the same as Debitoren_aendern.
        LInt_Nr = CInt(CStr(lvForderungen.FocusedItem.Tag))

        lResult = MsgBox("Wirklich löschen ?", MsgBoxStyle.YesNo, Title:="Forderung löschen")

        If lResult = MsgBoxResult.Yes Then
            ' Only Nr is set; Delete identifies the record by it alone.
            Dim lDeb As New FIMANOpD()
            lDeb.Nr = LInt_Nr

            If lDeb.Delete(GSQLServer, GMandant) = True Then
                ' The form is cleared and change mode ends, because the deleted record no longer
                ' exists.
                Call Debitoren_neu()
                Call Debitoren_list()
            Else
                Call Agenten_Speak("Forderung löschen", "Die Forderung konnte nicht gelöscht werden", True, True, AgentenSpeakIcons.Fehler)
            End If
        End If
    End Sub

    Private Sub kunden_forderungen_auflisten(LStrAdresse As String)

        Dim lDeb As FIMANOpD
        Dim lLst_Debitoren As List(Of FIMANOpD)
        Dim litm As ListViewItem


        lvAlleForderungen.Items.Clear()

        If LStrAdresse <> "" Then
            lLst_Debitoren = FIMANOpD.ReadListe(GSQLServer, LStrAdresse, GMandant)
            If lLst_Debitoren.Count > 0 Then

                ' If no claims are found, lblAdresse keeps the previous debtor's name while the
                ' list is empty.
                lblAdresse.Text = Helper.Trim(LStrAdresse)

                For Each lDeb In lLst_Debitoren
                    litm = New ListViewItem
                    litm.Text = RTrim(lDeb.Beleg)
                    litm.SubItems.Add(Format$(lDeb.Forderungsdatum, "dd.MM.yyyy"))
                    litm.SubItems.Add(Format$(lDeb.Termindatum, "dd.MM.yyyy"))
                    litm.SubItems.Add(Zahlformat(lDeb.Betrag, ZAHLFORMAT_ART.WAEHRUNGSFORMAT, True, True, 2))
                    litm.SubItems.Add("")
                    litm.SubItems.Add(Str(lDeb.Mahnstufe))
                    litm.SubItems.Add(lDeb.Bemerkung)
                    litm.ToolTipText = RTrim(lDeb.Beleg)
                    lvAlleForderungen.Items.Add(litm)

                Next

            End If
        End If
    End Sub

    Sub Debitoren_neu()
        txtAdresse.Text = ""
        txtAdresse.Tag = Nothing
        txtBeleg.Text = ""
        dtpForderungsdatum.Value = Now
        dtpTermindatum.Value = Now
        txtBetrag.Text = ""
        txtBemerkung.Text = ""
        txtKD.Text = ""
        lblKontoSoll_Erstellung.Text = ""
        lblKontoHaben_Erstellung.Text = ""
        cboKontoSoll_Ausgleich.Text = ""
        cboKontoHaben_Ausgleich.Text = ""

        MBoo_AenderungsModus = False
        Call OPD_SetMode()

    End Sub

    Public Sub Debitoren_hinzufuegen()

        Dim LDeb As FIMANOpD = Debitoren_uebernehmen()
        If LDeb.Add(GSQLServer, GMandant) = True Then
            Call Debitoren_neu()
            Call Debitoren_list()
        Else
            Call Agenten_Speak("Forderung speichern", "Die Forderung konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Fehler)
        End If

        Refresh()
    End Sub

    Private Function Debitoren_uebernehmen() As FIMANOpD
        Dim LDeb As New FIMANOpD()
        LDeb.Adresse = txtAdresse.Text
        LDeb.Beleg = txtBeleg.Text
        LDeb.Forderungsdatum = dtpForderungsdatum.Value
        LDeb.Termindatum = dtpTermindatum.Value
        LDeb.Bemerkung = txtBemerkung.Text
        LDeb.Betrag = ConvertToDouble(txtBetrag.Text)

        ' Items are filled with Str(I), which gives a leading space such as " 3", while a loaded
        ' record sets "3". Val reads both, and non-numeric text yields 0.
        LDeb.Mahnstufe = CInt(Val(cboMahnstufe.Text))
        LDeb.KD = txtKD.Text
        LDeb.KontoSoll_Erstellung = lblKontoSoll_Erstellung.Text
        LDeb.KontoHaben_Erstellung = lblKontoHaben_Erstellung.Text
        LDeb.KontoSoll_Ausgleich = cboKontoSoll_Ausgleich.Text
        LDeb.KontoHaben_Ausgleich = cboKontoHaben_Ausgleich.Text
        ' txtAdresse.Tag is set by BtnAdresse_Click and when a row is loaded. An address typed by
        ' hand does not update it.
        LDeb.Adresse_Schluessel = ConvertToInteger(txtAdresse.Tag)
        Debitoren_uebernehmen = LDeb

    End Function

    Public Sub Offline_Hilfe_anzeigen()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Offene_Posten")
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Offene_Posten")

    End Sub

    Private Sub Gitter1_Click(sender As Object, e As EventArgs) Handles lvForderungen.Click

        Dim LInt_Nr As Integer
        Dim LDeb As FIMANOpD

        ' While this flag is True, Modul_beenden refuses to close the form.
        MBoo_Berechnung_laeuft = True

        Try
            LInt_Nr = CInt(CStr(lvForderungen.FocusedItem.Tag))
            ' The form is cleared and put back into new mode first. If Read fails, no old values
            ' stay behind to be saved by mistake.
            Debitoren_neu()

            If LInt_Nr > 0 Then
                LDeb = New FIMANOpD
                If LDeb.Read(LInt_Nr, GSQLServer, GMandant) = True Then

                    ' Trailing spaces are removed so they do not show in the fields or get saved
                    ' back with the next change.
                    txtAdresse.Text = LDeb.Adresse.TrimEnd
                    txtAdresse.Tag = LDeb.Adresse_Schluessel
                    txtBeleg.Text = LDeb.Beleg.TrimEnd
                    dtpForderungsdatum.Value = LDeb.Forderungsdatum
                    dtpTermindatum.Value = LDeb.Termindatum
                    txtBemerkung.Text = LDeb.Bemerkung.TrimEnd
                    txtBetrag.Text = Zahlformat(LDeb.Betrag, ZAHLFORMAT_ART.WAEHRUNGSFORMAT, True, False, 2)
                    txtKD.Text = LDeb.KD.TrimEnd
                    cboMahnstufe.Text = LDeb.Mahnstufe.ToString()
                    lblKontoSoll_Erstellung.Text = LDeb.KontoSoll_Erstellung.TrimEnd
                    lblKontoHaben_Erstellung.Text = LDeb.KontoHaben_Erstellung.TrimEnd
                    cboKontoSoll_Ausgleich.Text = LDeb.KontoSoll_Ausgleich.TrimEnd
                    cboKontoHaben_Ausgleich.Text = LDeb.KontoHaben_Ausgleich.TrimEnd

                    ' Only a successfully read record turns on change mode, which enables Ändern
                    ' and Löschen.
                    MBoo_AenderungsModus = True
                    Call OPD_SetMode()

                    ' The untrimmed address is passed on; kunden_forderungen_auflisten trims it
                    ' only for display.
                    Call kunden_forderungen_auflisten(LDeb.Adresse)

                End If
            End If


        Catch ex As Exception
            '->Fehlermeldung:
            Call Fehler.Anzeige("ERROR", "OP_Debitoren/Gitter1_Click", ex, ex.Message, True, True, False)
        End Try

        ' This is reset after the Try block, so a caught exception cannot leave the form
        ' unclosable.
        MBoo_Berechnung_laeuft = False

    End Sub

    Public Sub ListeDrucken()
        With Einstellungen_Drucker
            .Ueberschrift = "Debitoren"
            .Landscape = True
            .Farbe = Color.LightBlue
            .SizeColumn = PrintListView.SizeColumn.Original
            .ShowDialog()
            Call OKON()
        End With

        ' A new PrintListView is built on each call, so it prints the current contents of
        ' lvForderungen.
        Me.PrintListView = New PrintListView(lvForderungen)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        Call OKOFF()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnZahlungseingang.Click
        Noch_Nicht_Planung("Diese Funktion ist geplant")
    End Sub

    Private Sub Gitter1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvForderungen.SelectedIndexChanged
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' This must run after InitializeComponent, because it styles controls created there.
        FarbenFestlegen()

    End Sub

    Private Sub BtnAdresse_Click(sender As Object, e As EventArgs) Handles BtnAdresse.Click
        '->Modul Adressen wird aufgerufen und laufen gelassen:

        Try
            GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)

            ' After the address module returns, the chosen address is read back from the INI
            ' section Draveno_Zwischenspeicher. Schluessel is shown, and nr goes into Tag for
            ' Debitoren_uebernehmen.
            Dim Schluessel As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            Dim lStr_Nr As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            txtAdresse.Text = Schluessel
            txtAdresse.Tag = lStr_Nr

        Catch ex As Exception
            '->Fehlermeldung:
            Call Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Command1_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Bezeichnung3_Click(sender As Object, e As EventArgs) Handles Bezeichnung3.Click

    End Sub
End Class
