' Manages the open items owed to suppliers: it lists them from the current client's database,
' fills the input fields when a row is clicked, and adds, changes or deletes items through
' FIMANOpK. Load registers the form as a tab of the MDI main menu, fills the Mahnstufe choices and
' the list, and sets the menu state. MBoo_AenderungsModus is the shared switch: a row click sets
' it, the clearing routines reset it, and OPK_SetMode shows or hides the change and delete buttons
' from it. Further buttons store a transfer for the remaining debt, open the appointments, pick a
' due date or fill the address fields from INI values.
Imports FIMAN
Namespace Global.FENROLOR
Public Class OP_Kreditoren_verwalten

    ''' <summary>
    ''' One tab page instance for the life of the form. Load hands it to TabSteuerung, each
    ''' activation passes it to the menu name display, and closing removes it, so all three calls
    ''' must use this same object.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strOffenePostenKreditoren)

    ''' <summary>
    ''' Set in Load from the return value of TabSteuerung, then used by the activation and closing
    ''' handlers.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm
    Private MBoo_AutoSave As Boolean
    ''' <summary>
    ''' Receives the list index of the row last clicked.
    ''' </summary>
    Private MInt_aendern As Integer

    ''' <summary>
    '''Modul fuer den Druck von Listen
    ''' </summary>
    ''' <remarks></remarks>
    Private PrintListView As New PrintListView
    ''' <summary>
    ''' True only while a row click is loading its data; Modul_beenden refuses to close the form
    ''' while it is set.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean = False

    ''' <summary>
    ''' True once a row has been loaded into the fields, which enables change and delete in the
    ''' menu; Kreditoren_neu and OPK_neu set it back to False.
    ''' </summary>
    Private MBoo_AenderungsModus As Boolean = False






    ''' <summary>
    ''' Runs on every activation, so the main menu shows this module's buttons and tab name again
    ''' whenever the user returns to this form from another one.
    ''' </summary>
    Private Sub OP_Kreditoren_verwalten_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OPK_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strOPK,
                                                   Modul.Offene_Posten, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' Danach muessen alle Register wie Neu, Aendern, etc. eingestellt werden
    ''' Neu = true: Bedeutet bei Register Aendern, etc. koennen wir auf Neu klicken
    ''' Neu = false: wir sind entweder im Neu-Modus, oder bei Aendern, etc. und koennen nicht mehr auf Neu umschalten.
    ''' Bsp. um zum Neu-Modus zurueckzukehren
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub OPK_SetMode()
        ' New and Add are always offered and the action group is always hidden; only change and
        ' delete depend on the mode. After Load the mode is False, so the menu offers New and Add
        ' only; after a successful row click it offers all four.
        Dim pAnsicht As New FIMANAnsicht

        pAnsicht.Titel = My.Resources.SpracheRessource.strOPK
        pAnsicht.TabStart = True
        pAnsicht.GroupModul = True
        pAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden

        pAnsicht.GroupEditieren = True
        pAnsicht.GroupEditierenNeu = True
        pAnsicht.GroupEditierenHinzufuegen = True
        pAnsicht.GroupAktionen = False

        pAnsicht.TextNeu = "neue Offene Posten beginnen"
        pAnsicht.TextHinzufuegen = "Offene Posten hinzufügen"
        pAnsicht.TextAendern = "bestehende Offene Posten ändern"
        pAnsicht.TextLoeschen = "bestehende Offene Posten löschen"
        If MBoo_AenderungsModus = False Then
            pAnsicht.GroupEditierenAendern = False
            pAnsicht.GroupEditierenLoeschen = False
        Else
            pAnsicht.GroupEditierenAendern = True
            pAnsicht.GroupEditierenLoeschen = True
        End If
        Hauptmenue_MDIForm.SetMode(pAnsicht)
    End Sub

    ''' <summary>
    ''' The key "OPK" must match the one used by SpaltenBreite_laden_Tabelle in Load, so the column
    ''' widths saved here come back on the next opening.
    ''' </summary>
    Private Sub OP_Kreditoren_verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SpaltenBreite_speichern_Tabelle("OPK", lvOPK)

        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>
    ''' Einstellung der Designfarben
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub FarbenFestlegen()
        ' Runs from the constructor after InitializeComponent, so every control styled here
        ' already exists.
        DoubleBuffered = True
        HintergrundAnpassungForm(Me, FormArt.Normal)


        ListViewAnpassung(lvOPK, , FormArt.Normal)

        ButtonAnpassung(btnKalender)
        ButtonAnpassung(btnTerminverwaltung)
        ButtonAnpassung(btnUeberweisung)

        TabPage1.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage2.BackColor = Tablet_Backcolor(FormArt.Normal)


        TextBoxAnpassung(TxtAdresseSchluessel, FormArt.Normal)
        TextBoxAnpassung(txtNachname, FormArt.Normal)
        TextBoxAnpassung(txtVorname, FormArt.Normal)
        DateTimePickerAnpassung(dtpRechnungsdatum)
        DateTimePickerAnpassung(dtpTermin)

        TextBoxAnpassung(txtBetrag, FormArt.Normal)
        TextBoxAnpassung(txtBeleg, FormArt.Normal)
        TextBoxAnpassung(txtZahlungen, FormArt.Normal)
        TextBoxAnpassung(txtBemerkung, FormArt.Normal)
#Disable Warning BC42016 ' Konvertierung von "Integer" in "Double".

        ComboBoxAnpassung(CboMahnstufe, FormArt.Normal, 2)
#Enable Warning BC42016 ' Konvertierung von "Integer" in "Double".
        ' The captions and the address page's boxes in the scheme's colours of the pages' background.
        SchriftanpassungenAlle(TabPage1, FormArt.Normal)
        SchriftanpassungenAlle(TabPage2, FormArt.Normal)
    End Sub

    ''' <summary>
    ''' TabSteuerung runs first so pForm is set before the activation handler and the closing
    ''' handler pass it on.
    ''' </summary>
    Private Sub OP_Kreditoren_verwalten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Neue Parent-Form MDI Hauptmenue_MDIForm wird geladen
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        Info_Zeile("INFO", "Offene Posten-Kreditoren werden aufgerufen")


        ' The Mahnstufe choices are filled before any row can be clicked, because a row click sets
        ' CboMahnstufe.Text from the stored value.
        Mahnstufen_auflisten()
        Kreditoren_list()
        dtpRechnungsdatum.Value = Now
        dtpTermin.Value = Now
        ' Explicitly starts outside change mode, so the OPK_SetMode call below hides change and
        ' delete.
        MBoo_AenderungsModus = False

        OPK_SetMode()

        SpaltenBreite_laden_Tabelle("OPK", lvOPK)

        OKOFF()
    End Sub
    Public Sub Mahnstufen_auflisten()
        ' Clearing first means repeated calls never duplicate entries. The choices are the texts 0
        ' to 5, which saving turns back into an integer with ConvertToInteger.
        Me.CboMahnstufe.Items.Clear()
        Me.CboMahnstufe.Items.Add("0")
        Me.CboMahnstufe.Items.Add("1")
        Me.CboMahnstufe.Items.Add("2")
        Me.CboMahnstufe.Items.Add("3")
        Me.CboMahnstufe.Items.Add("4")
        Me.CboMahnstufe.Items.Add("5")

    End Sub


    ''' <summary>
    ''' Offline-Hilfe, Hilfe-Assistent, anzeigen
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Hilfe_Assistent()
        ' The help keyword is set on the form before the assistant opens, the same keyword
        ' Offline_Hilfe_anzeigen uses.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Offene_Posten")

        Dim pAssistentAllgemein As New AssistentAllgemein
        With pAssistentAllgemein
            .ModulName = "Assistent für 'Offene Posten'"
            .ModulVerwendung = "'Offene Posten' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Offene Posten'"
            .Info = "In den Offene Posten für Kreditoren werden Ihre Verbindlichkeiten aufgelistet. Diese " &
                    "werden hier separat eingegeben oder autom. über 'Buchen'."
            .OfflineHilfe = "OFFLINE_HILFE_Offene_Posten"
            .Show()
        End With
        Vordergrund(pAssistentAllgemein, VordergrundArt.BringToFront)
    End Sub
    ''' <summary>
    ''' Modul wird beendet
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Modul_beenden()
        ' A row click sets the flag while it loads, so closing is refused with a message during
        ' that load instead of closing mid-load.
        If Not MBoo_Berechnung_laeuft Then
            Close()
        Else
            Agenten_Speak("OPK", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Information)
        End If
    End Sub

    ''' <summary>
    ''' Neue Verbindlichkeit aus den Eingabefeldern speichern
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Kreditoren_hinzufuegen()
        ' On success Kreditoren_neu clears the item fields but keeps the supplier name, Zahlungen
        ' and Mahnstufe, so several items for one supplier can be entered in a row; the list is
        ' then reloaded. On failure the fields keep their values for another try.
        Dim pOPK As FIMANOpK

        ' The seventh argument is the address number that loading a row keeps in
        ' TxtAdresseSchluessel.Tag. The amounts and the Mahnstufe are converted from their text.
        pOPK = Kreditoren_uebernehmen(txtBeleg.Text, dtpRechnungsdatum.Value, dtpTermin.Value,
                                      txtBemerkung.Text, Helper.ConvertToDouble(txtBetrag.Text),
                                      txtKundennummer.Text, Helper.ConvertToInteger(TxtAdresseSchluessel.Tag), Helper.ConvertToDouble(txtZahlungen.Text), Helper.ConvertToInteger(CboMahnstufe.Text))
        If pOPK.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            Kreditoren_neu()
            Kreditoren_list()
        Else
            Agenten_Speak("Verbindlichkeit speichern", "Die Verbindlichkeit konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Error)
        End If
        Refresh()
    End Sub

    Public Sub Aktualisieren()
        Kreditoren_list()
    End Sub
    ''' <summary>
    ''' Builds the item with the same argument mapping as Kreditoren_hinzufuegen; Kreditoren_aendern
    ''' uses it and then sets Nr, so both places must keep the same order of arguments.
    ''' </summary>
    Private Function mKreditoren_uebernehmen() As FIMANOpK
        Dim pOPK As FIMANOpK

        pOPK = Kreditoren_uebernehmen(txtBeleg.Text, dtpRechnungsdatum.Value, dtpTermin.Value,
                                      txtBemerkung.Text, HelperModul.ConvertToDouble(txtBetrag.Text),
                                      txtKundennummer.Text, Helper.ConvertToInteger(TxtAdresseSchluessel.Tag),
                                      Helper.ConvertToDouble(txtZahlungen.Text), Helper.ConvertToInteger(CboMahnstufe.Text))
        Return pOPK
    End Function

    ''' <summary>
    ''' Rebuilds the list from scratch. The first column holds the address key SCHLUESSEL, or stays
    ''' empty when the address cannot be read; the second column is always empty; the row Tag keeps
    ''' the item number that clicking, changing and deleting read back.
    ''' </summary>
    Private Sub Kreditoren_list()
        ' The total adds the full Betrag of each item, not the rest after payments: items of 100
        ' and 250.50 give 350.50 whatever was paid. With no items the label shows the formatted 0.
        Dim MDou_Summe As Double = 0

        LvOPK.Items.Clear()
        Dim pListe = FIMANOpK.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If pListe.Count > 0 Then
            For Each pOPK As FIMANOpK In pListe

                Dim pBezeichnung = ""
                Dim pAdresse As New FIMANAdresse
                Dim pAdresseLokalOk As Boolean = pAdresse.Read(pOPK.Adresse_Schluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If pAdresseLokalOk Then
                    pBezeichnung = pAdresse.SCHLUESSEL
                End If

                MDou_Summe = MDou_Summe + pOPK.Betrag

                Dim MStr_input As New ListViewItem(pBezeichnung)
                MStr_input.SubItems.Add("")
                MStr_input.SubItems.Add(pOPK.Beleg)
                MStr_input.SubItems.Add(pOPK.Bemerkung)
                MStr_input.SubItems.Add(Format(pOPK.Termindatum, "dd.MM.yyyy"))
                MStr_input.SubItems.Add(Zahlformat(pOPK.Betrag))
                ' The Tag is the only link from a row to its database record.
                MStr_input.Tag = pOPK.Nr
                MStr_input.ToolTipText = pBezeichnung

                LvOPK.Items.Add(MStr_input)
            Next
        End If
        lblSumme.Text = Zahlformat(MDou_Summe)
    End Sub

    Private Sub Kreditoren_loeschen()
        Dim MInt_nr As Integer
        Dim uErg As Integer

        ' Needs a focused row in the list, because the item number comes from its Tag. Nothing is
        ' deleted unless the user answers Yes.
        MInt_nr = CStr(lvOPK.FocusedItem.Tag)
        uErg = MsgBox("Wirklich löschen ?", MsgBoxStyle.YesNo, "Verbindlichkeit löschen")
        If uErg = vbYes Then
            ' Only Nr is set, since the record to delete is chosen by its number.
            Dim pOPK As New FIMANOpK
            pOPK.Nr = MInt_nr

            If pOPK.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                Kreditoren_neu()
                Kreditoren_list()
            Else
                Agenten_Speak("Forderung löschen", "Die Forderung konnte nicht gelöscht werden", True, True, AgentenSpeakIcons.Error)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Eingabefelder leeren, Kreditorennamen erhalten
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub Kreditoren_neu()
        ' Clears only the item fields; supplier name, address fields, Zahlungen and Mahnstufe
        ' stay, and the mode returns to new entry.
        txtVorname.Text = ""
        txtBeleg.Text = ""
        dtpRechnungsdatum.Value = Now
        dtpTermin.Value = Now
        txtBetrag.Text = ""
        txtBemerkung.Text = ""
        txtKundennummer.Text = ""
        MBoo_AenderungsModus = False
        OPK_SetMode()
    End Sub
    ''' <summary>
    ''' Alle Eingabefelder leeren, auch der Nachname
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub OPK_neu()
        ' This clears the address tab, its address key and Bezeichnung15 as well.
        txtNachname.Text = ""
        txtBeleg.Text = ""
        dtpRechnungsdatum.Value = Now
        txtBetrag.Text = ""
        txtZahlungen.Text = ""
        txtBemerkung.Text = ""
        txtVorname.Text = ""
        dtpTermin.Value = Now
        txtName1.Text = ""
        txtName2.Text = ""
        txtTitel.Text = ""
        txtStrasse.Text = ""
        txtPLZ.Text = ""
        txtOrt.Text = ""
        txtTelefon.Text = ""
        txtKundennummer.Text = ""
        txtTelefax.Text = ""
        txtBemerkung2.Text = ""
        ' Passes address number 0 to fill TxtAdresseSchluessel, so no address is selected
        ' afterwards.
        FIMANAdresse.Adresse_Schluessel_ID(0, TxtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Bezeichnung15.Text = ""
        MBoo_AenderungsModus = False
        OPK_SetMode()
    End Sub

    ''' <summary>
    ''' The item number comes from the focused row and every other value from the input fields, so
    ''' the fields must hold the loaded and edited values of that row. On success the fields are
    ''' cleared and the list reloaded.
    ''' </summary>
    Public Sub Kreditoren_aendern()
        Dim MInt_nr As Integer
        Dim pOPK As FIMANOpK


        MInt_nr = CStr(lvOPK.FocusedItem.Tag)
        pOPK = mKreditoren_uebernehmen()
        pOPK.Nr = MInt_nr
        If pOPK.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            Kreditoren_neu()
            Kreditoren_list()
        Else
            Agenten_Speak("Forderung speichern", "Die Forderung konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Error)
        End If
    End Sub


    ''' <summary>
    ''' Kreditoren_loeschen already reloads the list after a successful delete; this call reloads it
    ''' again in every case, including when the user answers No.
    ''' </summary>
    Public Sub OPK_loeschen()
        Kreditoren_loeschen()
        Kreditoren_list()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OPK_neu()
    End Sub

    ''' <summary>
    ''' The due date changes only when the dialog reports AbfrageOk; cancelling leaves it as it was.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalender.Click
        DatumsAbfrage.ShowDialog()
        If DatumsAbfrage.AbfrageOk Then
            Me.dtpTermin.Value = DatumsAbfrage.Datum
        End If
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUeberweisung.Click
        Dim MStr_buchen As String
        Dim uErg As Integer
        uErg = MsgBox("Möchten Sie diese Verbindlichkeit überweisen ?", MsgBoxStyle.YesNo, "Kreditoren")
        If uErg = vbYes Then
            ' A transfer is stored only when the supplier name is not blank after trimming; it is
            ' the transfer's recipient.
            If Trim(Me.txtNachname.Text) <> "" Then
                OKON()

                Dim pUeb As New FIMANUeberweisung

                pUeb.AUFTRAGGEBER_BANK = ""
                pUeb.AUFTRAGGEBER_BLZ = ""
                pUeb.AUFTRAGGEBER_IBAN = ""
                pUeb.AUFTRAGGEBER_BIC = ""
                ' The transfer starts today and runs until the shared default end date for
                ' standing orders.
                pUeb.TERMIN_DATUM = Now.Date
                pUeb.TERMIN_DATUM_ENDE = GDat_Standard_DauerbuchungsEnde

                pUeb.EMPFAENGER_NAME = Me.txtNachname.Text
                pUeb.EMPFAENGER_KONTO = ""
                pUeb.EMPFAENGER_BLZ = ""
                pUeb.EMPFAENGER_BANK = ""
                ' The amount is read back from the label that a row click fills with Betrag minus
                ' Zahlungen: Betrag 500 with Zahlungen 200 shows 300, and 300 is transferred.
                ' Without a loaded row the label holds whatever it showed last.
                pUeb.BETRAG = HelperModul.ConvertToDouble(Me.lblRestschuld.Text)
                pUeb.VERWENDUNGSZWECK1 = Me.txtBemerkung.Text
                ' The second purpose line is "vom:" followed by the invoice date in the form
                ' dd.MM.yyyy.
                pUeb.VERWENDUNGSZWECK2 = "vom:" & Format(Me.dtpRechnungsdatum.Value, "dd.MM.yyyy")
                pUeb.VERWENDUNGSZWECK3 = ""
                pUeb.VERWENDUNGSZWECK4 = ""
                pUeb.AUFTRAGGEBER_NAME = ""
                pUeb.AUFTRAGGEBER_KONTO = ""
                pUeb.BELEG = ""
                pUeb.Konto_Soll_Erstellung = ""
                pUeb.Konto_Haben_Erstellung = ""
                pUeb.Konto_Soll_Ausgleich = ""
                pUeb.Konto_Haben_Ausgleich = ""
                pUeb.BUCHEN = False
                pUeb.AUSFUEHREN_SEPA = False
                pUeb.EMPFAENGER_IBAN = ""
                pUeb.EMPFAENGER_BIC = ""
                pUeb.EMPFAENGER_Zielland = ""
                MStr_buchen = "0"
                ' A result of 0 is treated as failure and reported; any other result ends with
                ' OKOFF.
                If pUeb.EinzelHinzufuegen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = 0 Then
                    Fehler.Anzeige("Fehler beim Speichern", "OP-Ueberweisung_hinzufuegen", "Die Überweisung kann nicht gesichert werden.", True, False, False)
                Else
                    OKOFF()
                End If
            Else
                MsgBox("Leider ist kein Empfänger angegeben. Kann keine Überweisung übernehmen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Überweisungen übertragen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands supplier name, Beleg and due date to the appointments, with the default time taken
    ''' from FIMANParameter.
    ''' </summary>
    Private Sub Befehl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminverwaltung.Click

        Dim pNachname = Me.txtNachname.Text
        Dim pVorname = Me.txtVorname.Text
        Dim pBeleg = Me.txtBeleg.Text
        Dim pTermindatum = Me.dtpTermin.Value

        OPK_Termine(pNachname, pVorname, pBeleg, pTermindatum, FIMANParameter.GDat_Standard_Uhrzeit)
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        ' Reopens the database connection into the shared GSQLServer, which every later database
        ' call of the form uses, before the address fields are filled from the INI section.
        FIMANDatenbank.GSQLServer = Draveno_Datenbank_oeffnen(True, True)

        Me.txtNachname.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Nachname", "", 9)
        Me.txtVorname.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Vorname", "", 9)
        ' Nachname is copied to txtName2 and Vorname to txtName1 here, while a row click writes
        ' Nachname to txtName1 and Vorname to txtName2.
        Me.txtName2.Text = txtNachname.Text
        Me.txtName1.Text = txtVorname.Text
        Me.txtTitel.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Titel", "", 9)
        Me.txtStrasse.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Straße", "", 9)
        Me.txtOrt.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Ort1", "", 9)
        Me.txtTelefon.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Telefon", "", 9)
        Me.txtTelefax.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Telefax", "", 9)
        Me.txtKundennummer.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Kundennummer", "", 9)
        Me.txtBemerkung2.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Bemerkung", "", 9)
        Me.txtPLZ.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "PLZ1", "", 9)
    End Sub


    Public Sub Offline_Hilfe_anzeigen()
        ' Sets the same help keyword as Hilfe_Assistent, then shows the online help page.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Offene_Posten")
        Onlinehilfe_anzeigen("ONLINE_HILFE_Offene_Posten")
    End Sub

    Private Sub Gitter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvOPK.Click
        ' The flag blocks Modul_beenden for the whole load and is reset after the Try block, so it
        ' clears again even when an exception was caught and shown.
        MBoo_Berechnung_laeuft = True
        Try
            ' Throws when nothing is selected; the Catch below shows the error. Kreditoren_neu
            ' clears the previous item's fields before the new one is read.
            MInt_aendern = LvOPK.SelectedIndices(0)
            Dim MInt_nr As Integer = CStr(LvOPK.FocusedItem.Tag)

            'Löschen aller alten Daten
            Kreditoren_neu()

            'Neue Daten auflisten
            If MInt_nr > 0 Then
                Dim pOPK As New FIMANOpK
                Dim pOKPLokaleOk = pOPK.Read(MInt_nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If pOKPLokaleOk Then
                    Dim pAdresse As New FIMANAdresse
                    Dim pAdresseOk = pAdresse.Read(pOPK.Adresse_Schluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    If pAdresseOk Then
                        FIMANAdresse.Adresse_Schluessel_ID(pOPK.Adresse_Schluessel, TxtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        txtNachname.Text = RTrim(pAdresse.NACHNAME)
                        txtVorname.Text = RTrim(pAdresse.VORNAME)
                        txtName1.Text = RTrim(pAdresse.NACHNAME)
                        txtName2.Text = RTrim(pAdresse.VORNAME)
                        txtTitel.Text = RTrim(pAdresse.TITEL)
                        txtStrasse.Text = RTrim(pAdresse.STRAßE)
                        txtPLZ.Text = RTrim(pAdresse.PLZ1)
                        txtOrt.Text = RTrim(pAdresse.ORT1)
                        txtTelefon.Text = RTrim(pAdresse.TELEFON)
                        txtTelefax.Text = RTrim(pAdresse.TELEFAX)
                    Else
                        TxtAdresseSchluessel.Text = ""
                        TxtAdresseSchluessel.Tag = ""
                        txtNachname.Text = ""
                        txtVorname.Text = ""
                        txtName1.Text = ""
                        txtName2.Text = ""
                        txtTitel.Text = ""
                        txtStrasse.Text = ""
                        txtPLZ.Text = ""
                        txtOrt.Text = ""
                        txtTelefon.Text = ""
                        txtTelefax.Text = ""
                    End If

                    txtBeleg.Text = RTrim(pOPK.Beleg)
                    dtpRechnungsdatum.Value = pOPK.Forderungsdatum
                    dtpTermin.Value = pOPK.Termindatum
                    txtZahlungen.Text = Zahlformat(pOPK.Zahlungen, ZAHLFORMAT_ART.Normal, True, False, 2)
                    CboMahnstufe.Text = pOPK.Mahnstufe.ToString
                    txtBemerkung.Text = RTrim(pOPK.Bemerkung)
                    txtBetrag.Text = Zahlformat(pOPK.Betrag, ZAHLFORMAT_ART.Normal, True, False, 2)
                    ' The rest to pay is Betrag minus Zahlungen, e.g. 1200 with 450 paid gives
                    ' 750; the transfer button sends this amount.
                    lblRestschuld.Text = Zahlformat(pOPK.Betrag - pOPK.Zahlungen)
                    txtKundennummer.Text = RTrim(pOPK.KD)
                    txtBemerkung2.Text = RTrim(pOPK.Bemerkung)
                    FIMANAdresse.Adresse_Schluessel_ID(pOPK.Adresse_Schluessel, TxtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    ' Only a fully read item turns on change mode; if the item itself cannot be
                    ' read, OPK_neu clears everything and leaves the mode off.
                    MBoo_AenderungsModus = True

                    OPK_SetMode()


                Else
                    OPK_neu()
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OP_Kreditoren/lvOPK_Click", ex, ex.Message, True, True, False)
        End Try
        MBoo_Berechnung_laeuft = False
    End Sub
    ''' <summary>
    ''' The printer settings dialog opens with these values, and what the user sets there drives the
    ''' printout.
    ''' </summary>
    Public Sub ListeDrucken()
        'Offenne Posten aller Kreditoren in Liste anzeigen.
        Einstellungen_Drucker.Ueberschrift = "Kreditoren"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Standard
        Einstellungen_Drucker.ShowDialog()

        OKON()

        ' A new PrintListView is built on every call from the current contents of LvOPK, so the
        ' preview always shows the list as it stands now.
        PrintListView = New PrintListView(Me.LvOPK)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)

        OKOFF()
    End Sub
    Private Sub Gitter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvOPK.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' FarbenFestlegen must follow InitializeComponent, because it styles controls that the
    ''' designer call creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FarbenFestlegen()
    End Sub

End Class
End Namespace
