' A window inside the main MDI form that lists stored transfer templates as a three-level tree
' (recipient, purpose, date) and edits one template at a time in text boxes. Every search goes
' through CreateDataTable, which rebuilds the tree from FIMANÜberweisungen.ReadListe. A click on a
' date node reads that record with Ueberweisungs_Modul, and Darstellen copies
' T_ÜberweisungsDatenbank into the controls. Adding, changing and deleting go back through the
' module, after which MenuNeu clears the form and the name search runs again. MBoo_AenderungsModus
' decides which edit buttons SetMode shows in the shared main menu, and "Überweisung durchführen"
' builds a separate FIMANUeberweisung from the same controls.
Imports FIMAN
Imports Microsoft.MSDN.Samples.UserControls

Imports System.Data.OleDb

Namespace Global.FENROLOR
Public Class Überweisungs_Datenbank

    ''' <summary>
    ''' Tab page for this window. Load registers it through TabSteuerung, Activated passes it to
    ''' HauptMenue_Name_Anzeige, and FormClosing removes it again.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strBankingDatenbank)

    ''' <summary>
    ''' Main form returned by TabSteuerung in Load; Activated and FormClosing pass it back to the
    ''' main-menu helpers.
    ''' </summary>
    Dim pForm As Hauptmenue_MDIForm
    Dim MInt_frei As Integer

    Dim MBoo_änderung As Boolean       'Wenn TRUE wurden Daten geändert die gesichert werden müssen
    Dim MInt_neusatz As Integer        'wenn Neusatz=1 dann ist ein Neusatz aktuell
    Dim MBoo_beenden As Boolean        'Wenn TRUE dann das Beenden-Fenster
    Dim MInt_list1_listindex As Integer
    Dim MInt_position As Integer


    Dim MInt_aendern As Integer
    Dim MStr_DatenbankName As String
    Dim dvUeberweisungen As DataView
    ''' <summary>
    ''' True while Darstellen fills the controls; Menue_beenden refuses to close the window while it
    ''' is set.
    ''' </summary>
    Dim MBoo_Berechnung_laeuft As Boolean = False
    ''' <summary>
    ''' Set True only in trvUeberweisungen_NodeMouseClick after a date node's record is read;
    ''' MenuNeu and SuchenTextbox_TextChanged set it back to False.
    ''' </summary>
    Dim MBoo_AenderungsModus As Boolean = False

    ''' <summary>
    ''' FarbenFestlegen styles designer controls, so it must run after InitializeComponent has
    ''' created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Public Sub CreateSuchenTextBox()
        Dim MOBj_width As Integer = 5376
        Dim MObj_Left As Integer
        MObj_Left = MOBj_width + 1
    End Sub
    Public Sub CreateTravelButton()


    End Sub


    ''' <summary>
    ''' The main menu is shared by all child windows, so every activation pushes this window's edit
    ''' state and title to it again.
    ''' </summary>
    Private Sub Überweisungs_Datenbank_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Fenster_ausschalten()
        Überweisungs_Datenbank_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBankingDatenbank, Modul.Message, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' Builds a fresh FIMANAnsicht on each call and hands it to Hauptmenue_MDIForm.SetMode. Nothing
    ''' is kept between calls, so the current MBoo_AenderungsModus alone decides whether change and
    ''' delete are shown.
    ''' </summary>
    Public Sub Überweisungs_Datenbank_SetMode()
        Dim MFim_Ansicht As New FIMANAnsicht

        With MFim_Ansicht
            .Titel = My.Resources.SpracheRessource.strBankingDatenbank
            .TabStart = True

            .GroupModul = True
            .TextExit = My.Resources.SpracheRessource.strModulBeenden

            .GroupEditieren = True
            .GroupEditierenNeu = True
            .GroupEditierenHinzufuegen = True
            .TextNeu = "neue Überweisung beginnen"
            .TextHinzufuegen = "Überweisung hinzufügen"
            .TextAendern = "Überweisung ändern"
            .TextLoeschen = "Überweisung löschen"

            .GroupAktionen = True
            .GroupAktion1 = True
            .TextAktion1 = "Überweisung durchführen"
            .TextAktion2 = "Zwischenablage"
            .Assistent = True

            ' Change and delete are offered only after a click on a transfer's node in the tree.
            ' MenuNeu and every new search turn them off again.
            If MBoo_AenderungsModus = False Then
                .GroupEditierenAendern = False
                .GroupEditierenLoeschen = False
            Else
                .GroupEditierenAendern = True
                .GroupEditierenLoeschen = True
            End If

        End With

        Hauptmenue_MDIForm.SetMode(MFim_Ansicht)

    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch. Grouping only compares each record with the one before it,
    ''' so all records of one recipient, and within them all records of one purpose, must arrive
    ''' next to each other. Otherwise the same name gets a second node.
    ''' </summary>
    Public Sub CreateDataTable(ByVal LStr_Suchbegriff As String, ByVal LStr_Schluessel As String, ByVal LSQLServer As SQLDatenbank)

        Dim LStr_Empf_Name As String
        Dim LStr_VERW1 As String
        Dim LDat_Datum As Double
        Dim LIntZahler1 As Integer
        Dim LIntZahler2 As Integer
        Dim LIntZahler3 As Integer


        Try
            LStr_Empf_Name = ""
            LStr_VERW1 = ""
            LDat_Datum = 0
            LIntZahler1 = -1
            LIntZahler2 = -1
            LIntZahler3 = -1
            ' The tree is cleared before reading, so a failed read leaves it empty or partly
            ' filled.
            trvUeberweisungen.Nodes.Clear()
            Dim LLst_ÜberweisungsListe As List(Of FIMANÜberweisungen) = FIMANÜberweisungen.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Suchbegriff, LStr_Schluessel)
            If LLst_ÜberweisungsListe.Count > 0 Then


                ' LIntZahler1 and LIntZahler2 hold the index of the last recipient node and the
                ' last purpose node added. They start at -1 so the first increment points at node
                ' 0; the first record always opens a recipient node, also one without a name.
                For Each LÜbersatz As FIMANÜberweisungen In LLst_ÜberweisungsListe
                    ' A record opens a new recipient node when its name differs from the previous
                    ' one, or when it is the first record. The first record opens a node even when
                    ' its name is empty.
                    If LÜbersatz.EMPF_NAME <> LStr_Empf_Name OrElse LIntZahler1 = -1 Then
                        trvUeberweisungen.Nodes.Add(LÜbersatz.EMPF_NAME)
                        LStr_Empf_Name = LÜbersatz.EMPF_NAME
                        LStr_VERW1 = LÜbersatz.VERW1
                        LIntZahler1 += 1
                        LIntZahler2 = -1
                        ' A new recipient always gets its first purpose node at index 0, because
                        ' LIntZahler2 was just reset to -1 and then incremented.
                        trvUeberweisungen.Nodes(LIntZahler1).Nodes.Add(LÜbersatz.VERW1)
                        LDat_Datum = LÜbersatz.DATUM
                        LIntZahler2 += 1
                        LIntZahler3 = -1
                        ' The key is the record number as text, which
                        ' trvUeberweisungen_NodeMouseClick parses back with CInt. The shown text
                        ' is only the day, so two dates that differ only in their time fraction
                        ' give two nodes with the same label.
                        trvUeberweisungen.Nodes(LIntZahler1).Nodes(LIntZahler2).Nodes.Add(LÜbersatz.NR.ToString(), Format(Date.FromOADate(LÜbersatz.DATUM), "dd.MM.yyyy"))
                    Else
                        ' The previous purpose is reset whenever the recipient changes, so the
                        ' same purpose under two recipients still gets a node under each.
                        If LÜbersatz.VERW1 <> LStr_VERW1 Then
                            LStr_VERW1 = LÜbersatz.VERW1
                            trvUeberweisungen.Nodes(LIntZahler1).Nodes.Add(LÜbersatz.VERW1)
                            LIntZahler2 += 1
                            LDat_Datum = LÜbersatz.DATUM
                            LIntZahler3 = -1
                            trvUeberweisungen.Nodes(LIntZahler1).Nodes(LIntZahler2).Nodes.Add(LÜbersatz.NR.ToString(), Format(Date.FromOADate(LÜbersatz.DATUM), "dd.MM.yyyy"))
                        Else
                            ' Within one purpose, only a record whose date differs from the
                            ' previous record's date gets a node. For example, (A, Miete, d1, nr
                            ' 5), (A, Miete, d1, nr 6), (A, Strom, d2, nr 7) gives A → Miete → d1
                            ' keyed "5" and A → Strom → d2 keyed "7". Record 6 appears nowhere in
                            ' the tree.
                            If LÜbersatz.DATUM <> LDat_Datum Then
                                LDat_Datum = LÜbersatz.DATUM
                                LIntZahler3 = -1
                                trvUeberweisungen.Nodes(LIntZahler1).Nodes(LIntZahler2).Nodes.Add(LÜbersatz.NR.ToString(), Format(Date.FromOADate(LÜbersatz.DATUM), "dd.MM.yyyy"))

                            End If
                        End If
                    End If

                Next LÜbersatz
            End If


        Catch ex As Exception
            ' Errors are shown to the user and not passed on, so callers such as the search
            ' handlers carry on after a failed read.
            Fehler.Anzeige("ERROR", "CreateDataTable_UeberweisungsDB", ex, ex.Message, True, True, False)

        End Try
    End Sub

    ''' <summary>
    ''' Formatting handler for a data binding. CDate throws when the value can't be read as a date,
    ''' and ToShortDateString uses the current culture's short format.
    ''' </summary>
    Private Sub DateFormat(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        e.Value = CDate(e.Value).ToShortDateString()

    End Sub


    Private Sub Überweisungs_Datenbank_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub
    ''' <summary>
    ''' DoubleBuffered is set so the form paints off-screen before showing, which cuts flicker when
    ''' the tree is rebuilt.
    ''' </summary>
    Public Sub FarbenFestlegen()


        DoubleBuffered = True

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FENROLOR_Normal)

        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.FENROLOR_Normal)

        FIMANFarben.Tablet_Textbox_Suchfeld(SuchenTextbox)

        FIMANFarben.Tablet_Textbox_Suchfeld(txtEmpfaengerName)

        FIMANFarben.ButtonAnpassung(SuchenButton, FormArt.FENROLOR_Normal, True)
        FIMANFarben.ButtonAnpassung(SuchenZurueck, FormArt.FENROLOR_Normal, True)

        trvUeberweisungen.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.FENROLOR_Normal)
        trvUeberweisungen.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.FENROLOR_Normal)
    End Sub

    Private Sub Überweisungs_Datenbank_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Has to run before anything uses pForm or tp, since it returns the main form and places
        ' the tab page.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        ' OKON and OKOFF bracket the loading work. The data steps sit in their own Try, so a
        ' failed read still reaches OKOFF.
        OKON()
        FIMANFarben.Schriftanpassung(trvUeberweisungen, FormName.Überweisungs_Datenbank)
        Info_Zeile("DEBUG", "--- Banking-Datenbank wurde aufgerufen ---", "", False)

        Texte_anzeigen_Überweisungens_Dat()

        MBoo_beenden = False

        ' Path and file name are joined with no separator in between, and the ".MDB" extension is
        ' added here.
        MStr_DatenbankName = FIMANParameter.GStr_Überweisungen_Pfad & FIMANParameter.GStr_Überweisungen_Datei & ".MDB"

        Dim LStr_Suchbegriff As String = ""
        ' Empty search term with the EMPF_BANK key, the same arguments Komplettliste uses.
        Dim LStr_Schluessel As String = "EMPF_BANK"

        Try
            ' The currency combo gets its default before any record can be shown in it.
            FIBU_Global.Waehrung_Standard(cboWaehrung)

            CreateDataTable(LStr_Suchbegriff, LStr_Schluessel, FIMANDatenbank.GSQLServer)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BankingDB_LOAD", ex, ex.Message, True, True, False)

        End Try


        ' The F1 keyword differs from the one Offline_Hilfe_anzeigen opens.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Online_Banking")

        CreateSuchenTextBox()
        CreateTravelButton()

        Hilfe_Assistent(True)

        OKOFF()

    End Sub

    ''' <summary>
    ''' With True, the stored INI value under "Assistenten" (default False) decides: the assistant
    ''' is shown only when that value is False. With False, the INI file is not read and the
    ''' assistant is always shown.
    ''' </summary>
    Public Sub Hilfe_Assistent(LBoo_Assistent_unterdruecken As Boolean)


        If LBoo_Assistent_unterdruecken = True Then
            LBoo_Assistent_unterdruecken = INIFile.Auslesen("Assistenten", "Überweisungs_Datenbank_Assistent", False, 4)
        End If

        If LBoo_Assistent_unterdruecken = False Then
            Überweisungs_Datenbank_Assistent.Show()
            Vordergrund(Überweisungs_Datenbank_Assistent, VordergrundArt.BringToFront)
        End If


    End Sub
    Public Sub Texte_anzeigen_Überweisungens_Dat()

    End Sub

    ''' <summary>
    ''' Copies every input control into T_ÜberweisungsDatenbank. No record number is set here, so
    ''' MenuAendern changes whichever record NR was left in that record by the last node click.
    ''' Returns True whenever no step threw.
    ''' </summary>
    Public Function UeberweisungenDatenbank_uebernehmen() As Boolean

        Try
            T_ÜberweisungsDatenbank.EMPF_NAME = txtEmpfaengerName.Text
            T_ÜberweisungsDatenbank.EMPF_KONTO = txtEmpfaengerKonto.Text
            T_ÜberweisungsDatenbank.EMPF_BLZ = txtEmpfaengerBLZ.Text
            T_ÜberweisungsDatenbank.EMPF_BANK = txtEmpfaengerBank.Text
            T_ÜberweisungsDatenbank.EMPF_IBAN = txtEmpfaengerIBAN.Text
            T_ÜberweisungsDatenbank.EMPF_BIC = txtEmpfaengerBIC.Text
            ' The default currency text is removed before converting, so an amount shown by
            ' Darstellen with its currency can be read back.
            T_ÜberweisungsDatenbank.BETRAG = HelperModul.ConvertToDouble(Replace(txtBetrag.Text, Konstanten.Waehrung_Standard(), ""))
            ' The ordering bank's name is cut to 27 characters by LeftS; longer text in the box is
            ' lost when saving.
            T_ÜberweisungsDatenbank.AUFTR_BANK = HelperModul.LeftS(txtAbsenderBank.Text, 27)
            T_ÜberweisungsDatenbank.AUFTR_BLZ = txtAbsenderBLZ.Text
            T_ÜberweisungsDatenbank.AUFTR_IBAN = txtAbsenderIBAN.Text
            T_ÜberweisungsDatenbank.AUFTR_BIC = txtAbsenderBIC.Text
            T_ÜberweisungsDatenbank.VERW1 = txtVerwendungszweck1.Text
            T_ÜberweisungsDatenbank.VERW2 = txtVerwendungszweck2.Text
            T_ÜberweisungsDatenbank.VERW3 = txtVerwendungszweck3.Text
            T_ÜberweisungsDatenbank.VERW4 = txtVerwendungszweck4.Text
            T_ÜberweisungsDatenbank.AUFTR_NAME = txtAbsenderName.Text
            T_ÜberweisungsDatenbank.AUFTR_KONTO = txtAbsenderKonto.Text
            Dim LStr_Datum As String = txtDatum.Text
            ' The date text goes through Datum_Check (as dd.MM.yyyy, today when empty) and
            ' DateValue and is stored as an OLE Automation date. If DateValue throws, the catch
            ' below reports it and returns False, so the caller stores nothing.
            T_ÜberweisungsDatenbank.DATUM = DateValue(Datum_Check(LStr_Datum, 2, True)).ToOADate()
            T_ÜberweisungsDatenbank.AUSFUHREN_BUCHEN = chkGebucht.Checked
            T_ÜberweisungsDatenbank.AUSFUHREN_DTA = chkDTA.Checked
            T_ÜberweisungsDatenbank.AUSFUHREN_SEPA = chkSEPA.Checked

            'Buchungskonten....
            T_ÜberweisungsDatenbank.Konto_Soll_Erstellung = txtKontoSoll_Erstellung.Text
            T_ÜberweisungsDatenbank.Konto_Haben_Erstellung = txtKontoHaben_Erstellung.Text

            T_ÜberweisungsDatenbank.Konto_Soll_Ausgleich = txtKontoSoll_Ausgleich.Text
            T_ÜberweisungsDatenbank.Konto_Haben_Ausgleich = txtKontoHaben_Ausgleich.Text

            'Währung....
            T_ÜberweisungsDatenbank.WAEHRUNG = cboWaehrung.Text

            ' Its result is not checked here, so it does not decide what this function returns.
            UeberweisungenDatenbank_pruefen()
            Return True

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "UeberweisungenDatenbank_uebernehmen", ex, ex.Message, True, True, False)
            Return False
        End Try


    End Function
    Private Sub Sichern_Überweisungen(ByVal LBoo_Art As Boolean)
        Noch_Nicht_Planung("Überweisungen werden noch nicht gesichert")
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Online_Banking")
    End Sub

    ''' <summary>
    ''' Unsaved changes are handed to Sichern_Überweisungen before closing. The flag is cleared
    ''' either way, so a refused close does not offer the save again.
    ''' </summary>
    Public Sub Menue_beenden()

        If MBoo_änderung = True Then
            Sichern_Überweisungen(True)
        End If
        MBoo_änderung = False
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Banking-Datenbank", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub

    ''' <summary>
    ''' On success, MenuNeu empties the form and leaves change mode, and the tree is rebuilt with
    ''' the current name search so the new template shows up.
    ''' </summary>
    Public Sub MenuHinzufuegen()

        ' uebernehmen reports its own errors; after one nothing is written.
        If UeberweisungenDatenbank_uebernehmen() = False Then Exit Sub
        If Ueberweisungs_Modul.UeberweisungenDatenbank_schreiben() Then
            MenuNeu()
            SuchenTextbox_TextChanged()
        Else
            Agenten_Speak("Fehler beim Hinzufügen", "Ein Fehler ist beim Hinzufügen des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub
    Public Sub MenuAendern()

        ' The same flow as MenuHinzufuegen, but the module updates the existing record instead of
        ' adding one.
        If UeberweisungenDatenbank_uebernehmen() = False Then Exit Sub
        If Ueberweisungs_Modul.UeberweisungenDatenbank_aendern() Then
            MenuNeu()
            SuchenTextbox_TextChanged()


        Else
            Agenten_Speak("Fehler bei Änderung", "Ein Fehler ist bei der Änderung des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub
    ''' <summary>
    ''' Uses the program-wide GBoo_Berechnung_läuft flag, not this form's own flag, to block
    ''' deletion while other work runs. It holds the flag for the delete and the tree rebuild.
    ''' </summary>
    Public Sub MenuLoeschen()
        If GBoo_Berechnung_läuft = False Then
            Dim LIntAntwort As Integer
            LIntAntwort = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

            ' MsgBox returns a MsgBoxResult, which is compared here through an Integer.
            If LIntAntwort = MsgBoxResult.Yes Then
                GBoo_Berechnung_läuft = True
                ' Deletes by the NR of the record last read into T_ÜberweisungsDatenbank, which is
                ' the one whose date node was clicked. Delete is offered only in that mode.
                Ueberweisungs_Modul.Löschen_UeberweisungenDatenbank(Ueberweisungs_Modul.T_ÜberweisungsDatenbank.NR)
                MenuNeu()
                SuchenTextbox_TextChanged()
                GBoo_Berechnung_läuft = False
            End If
        Else
            Agenten_Speak("Überweisungs-DB löschen", "Es laufen derzeit Berechnungen. Bitte den Löschauftrag später nochmals erteilen.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub

    ''' <summary>
    ''' Clears every text box and check box, but not the currency combo, which keeps its last value.
    ''' Setting the IBAN boxes to empty also fires their TextChanged checks.
    ''' </summary>
    Public Sub MenuNeu()

        txtEmpfaengerName.Text = ""
        txtEmpfaengerKonto.Text = ""
        txtEmpfaengerBLZ.Text = ""
        txtEmpfaengerBank.Text = ""
        txtEmpfaengerIBAN.Text = ""
        txtEmpfaengerBIC.Text = ""

        txtBetrag.Text = ""
        txtAbsenderBank.Text = ""
        txtAbsenderBLZ.Text = ""
        txtAbsenderIBAN.Text = ""
        txtAbsenderBIC.Text = ""

        txtVerwendungszweck1.Text = ""
        txtVerwendungszweck2.Text = ""
        txtVerwendungszweck3.Text = ""
        txtVerwendungszweck4.Text = ""
        txtAbsenderName.Text = ""
        txtAbsenderKonto.Text = ""

        txtDatum.Text = ""

        txtKontoSoll_Erstellung.Text = ""
        txtKontoHaben_Erstellung.Text = ""
        txtKontoSoll_Ausgleich.Text = ""
        txtKontoHaben_Ausgleich.Text = ""

        chkGebucht.Checked = False
        chkDTA.Checked = False
        chkSEPA.Checked = False

        txtEmpfaengerName.Focus()
        MBoo_änderung = False
        MBoo_AenderungsModus = False

        Überweisungs_Datenbank_SetMode()

    End Sub
    ''' <summary>
    ''' Copies only the recipient name. Clipboard.SetText throws on an empty string, and the
    ''' appended space and newline keep the text non-empty even when the name box is empty.
    ''' </summary>
    Private Sub MenuZwischenablage()

        Dim LStr_Text As String
        LStr_Text = txtEmpfaengerName.Text & " " & NewLine()

        Clipboard.SetText(LStr_Text)

    End Sub
    ''' <summary>
    ''' Shows the same unfiltered list as the initial load.
    ''' </summary>
    Private Sub Komplettliste()

        Dim LStr_Suchbegriff As String = ""
        Dim LStr_Schluessel As String = "EMPF_BANK"

        CreateDataTable(LStr_Suchbegriff, LStr_Schluessel, FIMANDatenbank.GSQLServer)


    End Sub
    ''' <summary>
    ''' Each of these menu handlers passes a fixed column name as the search key; this one searches
    ''' BETRAG.
    ''' </summary>
    Private Sub KomplettlisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("BETRAG")

    End Sub

    Private Sub NachMatchCodeSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("AUFTR_BANK")

    End Sub

    Private Sub NachHerstellerSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("EMPF_BANK")
    End Sub

    Private Sub InHerstNrSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("AG")

    End Sub

    Private Sub InGHCodeSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("VERW4")
    End Sub
    Private Sub InEANCodeSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("VERW3")
    End Sub

    Private Sub InLangtextSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("VERW2")

    End Sub

    Private Sub InKurztextSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("VERW1")

    End Sub

    Private Sub InSchlüsselSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Datenbank_Suche("EMPF_NAME")

    End Sub

    ''' <summary>
    ''' Opens the Suche dialog modally and rebuilds the tree only when it was not cancelled. Unlike
    ''' SuchenTextbox_TextChanged, it leaves MBoo_AenderungsModus and the menu state as they were.
    ''' </summary>
    Private Sub Datenbank_Suche(ByVal LStr_Schluessel As String)

        Dim LStr_Suchbegriff As String

        Suche.ShowDialog()

        If Suche.Cancel = False Then
            LStr_Suchbegriff = Suche.Suchbegriff
            CreateDataTable(LStr_Suchbegriff, LStr_Schluessel, FIMANDatenbank.GSQLServer)
        Else
        End If

    End Sub

    ''' <summary>
    ''' Fills the controls from T_ÜberweisungsDatenbank while MBoo_Berechnung_laeuft is set. Setting
    ''' the IBAN boxes fires their TextChanged handlers, so both IBANs are checked again for each
    ''' record shown.
    ''' </summary>
    Private Sub Darstellen()

        MBoo_Berechnung_laeuft = True

        txtEmpfaengerName.Text = T_ÜberweisungsDatenbank.EMPF_NAME
        txtEmpfaengerKonto.Text = T_ÜberweisungsDatenbank.EMPF_KONTO
        txtEmpfaengerBLZ.Text = T_ÜberweisungsDatenbank.EMPF_BLZ
        txtEmpfaengerBank.Text = T_ÜberweisungsDatenbank.EMPF_BANK

        txtEmpfaengerIBAN.Text = T_ÜberweisungsDatenbank.EMPF_IBAN
        txtEmpfaengerBIC.Text = T_ÜberweisungsDatenbank.EMPF_BIC

        ' Str always writes a period as the decimal point and a leading space for positive
        ' numbers, and Val reads the same form. For example, 1234.5 gives " 1234.5", then 1234.5,
        ' which Zahlformat prints with 2 decimals.
        Dim LStr_Betrag As String = Str(T_ÜberweisungsDatenbank.BETRAG)
        Dim LInt_Position As Integer
        LInt_Position = InStr(LStr_Betrag, ",")
        If LInt_Position > 0 Then
            Mid(LStr_Betrag, LInt_Position) = "."
        End If
        txtBetrag.Text = Helper.Zahlformat(Val(LStr_Betrag), ZAHLFORMAT_ART.Standard, True, True, 2)

        txtAbsenderBank.Text = T_ÜberweisungsDatenbank.AUFTR_BANK
        txtAbsenderBLZ.Text = T_ÜberweisungsDatenbank.AUFTR_BLZ

        txtAbsenderIBAN.Text = T_ÜberweisungsDatenbank.AUFTR_IBAN
        txtAbsenderBIC.Text = T_ÜberweisungsDatenbank.AUFTR_BIC

        txtVerwendungszweck1.Text = T_ÜberweisungsDatenbank.VERW1
        txtVerwendungszweck2.Text = T_ÜberweisungsDatenbank.VERW2
        txtVerwendungszweck3.Text = T_ÜberweisungsDatenbank.VERW3
        txtVerwendungszweck4.Text = T_ÜberweisungsDatenbank.VERW4

        txtAbsenderName.Text = T_ÜberweisungsDatenbank.AUFTR_NAME
        txtAbsenderKonto.Text = T_ÜberweisungsDatenbank.AUFTR_KONTO

        ' DATUM is stored as an OLE Automation date and shown as dd.MM.yyyy, the form that
        ' uebernehmen reads back through Datum_Check.
        txtDatum.Text = Format(Date.FromOADate(T_ÜberweisungsDatenbank.DATUM), "dd.MM.yyyy")

        'Buchungskonten....
        txtKontoSoll_Erstellung.Text = T_ÜberweisungsDatenbank.Konto_Soll_Erstellung
        txtKontoHaben_Erstellung.Text = T_ÜberweisungsDatenbank.Konto_Haben_Erstellung

        txtKontoSoll_Ausgleich.Text = T_ÜberweisungsDatenbank.Konto_Soll_Ausgleich
        txtKontoHaben_Ausgleich.Text = T_ÜberweisungsDatenbank.Konto_Haben_Ausgleich

        chkGebucht.Checked = T_ÜberweisungsDatenbank.AUSFUHREN_BUCHEN
        chkDTA.Checked = T_ÜberweisungsDatenbank.AUSFUHREN_DTA
        chkSEPA.Checked = T_ÜberweisungsDatenbank.AUSFUHREN_SEPA
        'Währung....
        cboWaehrung.Text = T_ÜberweisungsDatenbank.WAEHRUNG

        MBoo_Berechnung_laeuft = False

    End Sub

    Public Sub Fenster_ausschalten()


    End Sub

    ''' <summary>
    ''' Selecting the whole search text on focus lets the next keystroke replace the old term.
    ''' </summary>
    Private Sub SuchenTextbox_GotFocus(sender As Object, e As EventArgs) Handles SuchenTextbox.GotFocus
        SuchenTextbox.SelectAll()
    End Sub

    ''' <summary>
    ''' Every keystroke rebuilds the whole tree.
    ''' </summary>
    Private Sub SuchenTextbox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextbox.TextChanged
        SuchenTextbox_TextChanged()
    End Sub
    ''' <summary>
    ''' Public so that the add, change and delete paths can refresh the tree with the current
    ''' search. It always searches by EMPF_NAME and leaves change mode.
    ''' </summary>
    Public Sub SuchenTextbox_TextChanged()

        Dim LStr_Suchbegriff As String = SuchenTextbox.Text
        Dim LStr_Schluessel As String = "EMPF_NAME"
        CreateDataTable(LStr_Suchbegriff, LStr_Schluessel, FIMANDatenbank.GSQLServer)

        MBoo_AenderungsModus = False
        Überweisungs_Datenbank_SetMode()

    End Sub

    ''' <summary>
    ''' Clearing the text fires TextChanged, which rebuilds the tree with an empty term.
    ''' </summary>
    Private Sub SuchenZurueck_Click(sender As Object, e As EventArgs) Handles SuchenZurueck.Click
        SuchenTextbox.Text = ""
    End Sub

    Private Sub Outline1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Noch_Nicht("Das geht nicht mehr")
    End Sub
    ''' <summary>
    ''' Takes the record number from the group's GroupBy value, which must convert to an Integer or
    ''' CInt throws.
    ''' </summary>
    Private Sub Outline1_AfterGroupSelect(ByVal sender As System.Object, ByVal e As groupTreeViewEventArgs)
        If Not e.Node.Group Is Nothing Then
            Dim id As Integer = CInt(e.Node.GroupBy)
            Ueberweisungs_Modul.Ueberweisung_aus_DB_lesen(id, FIMANDatenbank.GSQLServer)
            Darstellen()
        End If
    End Sub

    ''' <summary>
    ''' Reads the record number from Label_NR, not from the clicked node, and does nothing while the
    ''' label is empty.
    ''' </summary>
    Private Sub Outline1_AfterLeafSelect(ByVal sender As System.Object, ByVal e As leafTreeViewEventArgs)
        If Not e.Node Is Nothing Then
            If Label_NR.Text <> "" Then
                Dim LngNr As Integer = CInt(Label_NR.Text)
                Ueberweisungs_Modul.Ueberweisung_aus_DB_lesen(LngNr, FIMANDatenbank.GSQLServer)
                Darstellen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a new payment from the current inputs, not from the saved template, so unsaved edits
    ''' go straight into it.
    ''' </summary>
    Public Sub MenuUeberweisungDurchfuehren()

        If Trim(txtEmpfaengerName.Text) <> "" Then
            ' An empty date means today, as for the stored template; one that DateValue can't read
            ' is reported by Datum_Check, and nothing is queued.
            Dim LStr_Termin As String = Datum_Check(txtDatum.Text, 2, True)
            If LStr_Termin = "" Then Exit Sub
            OKON()

            Dim MFin_Überweisung As New FIMANUeberweisung

            With MFin_Überweisung
                .AUFTRAGGEBER_BANK = txtAbsenderBank.Text
                .AUFTRAGGEBER_BLZ = txtAbsenderBLZ.Text

                .AUFTRAGGEBER_IBAN = txtAbsenderIBAN.Text
                .AUFTRAGGEBER_BIC = txtAbsenderBIC.Text

                ' The time of day is dropped, and the end date is the program-wide standard end
                ' taken from FIBU_Modul.
                .TERMIN_DATUM = DateValue(LStr_Termin).Date
                .TERMIN_DATUM_ENDE = FIBU_Modul.GDat_Standard_DauerbuchungsEnde
                .EMPFAENGER_NAME = txtEmpfaengerName.Text
                .EMPFAENGER_KONTO = txtEmpfaengerKonto.Text
                .EMPFAENGER_BLZ = txtEmpfaengerBLZ.Text
                .EMPFAENGER_BANK = txtEmpfaengerBank.Text
                .BETRAG = HelperModul.ConvertToDouble(Replace(txtBetrag.Text, Konstanten.Waehrung_Standard(), ""))
                .WAEHRUNG = cboWaehrung.Text
                .VERWENDUNGSZWECK1 = txtVerwendungszweck1.Text
                .VERWENDUNGSZWECK2 = txtVerwendungszweck2.Text
                .VERWENDUNGSZWECK3 = txtVerwendungszweck3.Text
                .VERWENDUNGSZWECK4 = txtVerwendungszweck4.Text
                .AUFTRAGGEBER_NAME = txtAbsenderName.Text
                .AUFTRAGGEBER_KONTO = txtAbsenderKonto.Text

                'Buchungskonten....
                .Konto_Soll_Erstellung = txtKontoSoll_Erstellung.Text
                .Konto_Haben_Erstellung = txtKontoHaben_Erstellung.Text

                .Konto_Soll_Ausgleich = txtKontoSoll_Ausgleich.Text
                .Konto_Haben_Ausgleich = txtKontoHaben_Ausgleich.Text
                ' BUCHEN is always False here, whatever the chkGebucht box shows.
                .BUCHEN = False

                .AUSFUEHREN_SEPA = chkSEPA.Checked
                .EMPFAENGER_IBAN = txtEmpfaengerIBAN.Text
                .EMPFAENGER_BIC = txtEmpfaengerBIC.Text

                ' A return of 0 from EinzelHinzufuegen counts as failure; it is reported and the
                ' method exits.
                If .EinzelHinzufuegen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = 0 Then
                    Fehler.Anzeige("Fehler bei Überweisung", "MenuUeberweisungDurchfuehren", "Überweisung kann nicht gespeichert werden", True, False, False)
                    Exit Sub
                End If
            End With

            OKOFF()
        Else
            'Ist kein Empfänger vorhanden....
            MsgBox("Leider ist kein Empfänger angegeben. Kann keine Überweisung übernehmen.", MsgBoxStyle.Critical, "Überweisungen übertragen")

        End If
    End Sub

    ''' <summary>
    ''' Runs the name search again with the text already in the box, which refreshes the tree
    ''' without typing.
    ''' </summary>
    Private Sub SuchenButton_Click(sender As Object, e As EventArgs) Handles SuchenButton.Click
        SuchenTextbox_TextChanged(sender, e)
    End Sub

    Private Sub trvUeberweisungen_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvUeberweisungen.AfterSelect

    End Sub

    Private Sub trvUeberweisungen_Click(sender As Object, e As EventArgs) Handles trvUeberweisungen.Click
        ' Change and delete are switched on by the node click that reads a record.
        Überweisungs_Datenbank_SetMode()
    End Sub

    Private Sub trvUeberweisungen_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles trvUeberweisungen.NodeMouseClick
        ' In VB, comparing a string to Nothing with = treats Nothing as empty. Both tests
        ' therefore ask whether the node has a key, and only date nodes do; reading one offers
        ' change and delete. A click on a recipient or purpose node clears the form instead, and
        ' MenuNeu turns them off.
        If Not e.Node.Name = Nothing Then
            If e.Node.Name <> "" Then
                ' The key was written by CreateDataTable as the record number.
                Dim LngNr As Integer = CInt(e.Node.Name)
                Ueberweisungs_Modul.Ueberweisung_aus_DB_lesen(LngNr, FIMANDatenbank.GSQLServer)
                Darstellen()
                ' Set only after Darstellen has filled the form, and then pushed to the main menu.
                MBoo_AenderungsModus = True
                Überweisungs_Datenbank_SetMode()
            Else
                MenuNeu()
            End If
        Else
            MenuNeu()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including those made by Darstellen and MenuNeu.
    ''' </summary>
    Private Sub txtEmpfaengerIBAN_TextChanged(sender As Object, e As EventArgs) Handles txtEmpfaengerIBAN.TextChanged
        Ueberweisungs_Modul.IBAN_pruefen(txtEmpfaengerIBAN, FormArt.FENROLOR_Normal)

    End Sub

    Private Sub txtAbsenderIBAN_TextChanged(sender As Object, e As EventArgs) Handles txtAbsenderIBAN.TextChanged
        Ueberweisungs_Modul.IBAN_pruefen(txtAbsenderIBAN, FormArt.FENROLOR_Normal)

    End Sub

    ''' <summary>
    ''' Uses the AG key, the same key as BtnSuchenABank.
    ''' </summary>
    Private Sub BtnSuchenEmpfaenger_Click(sender As Object, e As EventArgs) Handles BtnSuchenEmpfaenger.Click
        Datenbank_Suche("AG")
    End Sub

    Private Sub BtnSuchenVerw1_Click(sender As Object, e As EventArgs) Handles BtnSuchenVerw1.Click
        Datenbank_Suche("VERW1")
    End Sub

    Private Sub BtnSuchenVerw2_Click(sender As Object, e As EventArgs) Handles BtnSuchenVerw2.Click
        Datenbank_Suche("VERW2")
    End Sub

    Private Sub BtnSuchenVerw3_Click(sender As Object, e As EventArgs) Handles BtnSuchenVerw3.Click
        Datenbank_Suche("VERW3")
    End Sub

    Private Sub BtnSuchenVerw4_Click(sender As Object, e As EventArgs) Handles BtnSuchenVerw4.Click
        Datenbank_Suche("VERW4")
    End Sub

    Private Sub BtnSuchenAbsender_Click(sender As Object, e As EventArgs) Handles BtnSuchenAbsender.Click
        Datenbank_Suche("AUFTR_BANK")
    End Sub

    Private Sub BtnSuchenEBank_Click(sender As Object, e As EventArgs) Handles BtnSuchenEBank.Click
        Datenbank_Suche("EMPF_BANK")
    End Sub

    Private Sub BtnSuchenABank_Click(sender As Object, e As EventArgs) Handles BtnSuchenABank.Click
        Datenbank_Suche("AG")
    End Sub

    Private Sub BtnSuchenBetrag_Click(sender As Object, e As EventArgs) Handles BtnSuchenBetrag.Click
        Datenbank_Suche("BETRAG")
    End Sub

    ''' <summary>
    ''' Shows the unfiltered list without opening the Suche dialog.
    ''' </summary>
    Private Sub BtnSuchenKomplettliste_Click(sender As Object, e As EventArgs) Handles BtnSuchenKomplettliste.Click
        Komplettliste()
    End Sub
End Class
End Namespace
