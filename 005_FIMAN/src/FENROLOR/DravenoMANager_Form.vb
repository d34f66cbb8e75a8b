Imports FIMAN
Namespace Global.FENROLOR
Public Class DravenoMANager_Form
#Region "Variablen / Properties"
    Private MBoo_änderung As Boolean
    Private MBoo_beenden As Boolean
    Private MStr_Adresse As String
    Private MBoo_Suchbegriff_aendern As Boolean
    ''' <summary>
    ''' The position of each box matters. Load fixes the order, with 23 as the e-mail box and 26 as
    ''' the web box. UebergabeWord, Mail_schreiben and Adressen_uebernehmen read these boxes by
    ''' index, so inserting or reordering entries shifts what they read.
    ''' </summary>
    Dim Text1 As New List(Of TextBox) 'Stammdatenübernahme aus Zwischenspeicher

#End Region

#Region "Form_Load"
    Public Sub CreateSuchenTextBox()
        Dim intLeft As Integer = 5296 + 80

        Dim LInt_Temp = intLeft + 1
    End Sub

    Private Sub DravenoMANager_Form_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("DravenoMANager", Me)
        Call SpaltenBreite_speichern_Tabelle("DravenoMANager", LvUeberweisungen)
    End Sub

#Region "Onlinehilfe"

    Private Sub DravenoMANager_Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Call Offline_Hilfe_anzeigen()
    End Sub

#End Region

#Region "Farbeinstellungen"
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = Opacity_auslesen()

        HintergrundAnpassungForm(Me, FormArt.Normal)
        SchriftanpassungenTextBoxen(Me, FormArt.Normal)
        SchriftanpassungenLabel(Me, FormArt.Normal)
        TextBoxAnpassung(Me.txtBemerkung, FormArt.Normal)
        Panel1.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage1.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage2.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage3.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage4.BackColor = Tablet_Backcolor(FormArt.Normal)
        TabPage5.BackColor = Tablet_Backcolor(FormArt.Normal)
        ListBoxAnpassung(List1, True, FormArt.Normal, BorderStyle.None, FormName.DravenoMan)
        ListViewAnpassung(LvUeberweisungen, True, FormArt.Normal, False, False, FormName.DravenoMan)
        Tablet_Textbox_Suchfeld(SuchenTextbox)
        Tablet_Textbox_Suchfeld(txtSchluessel)
        TextBoxAnpassung(Me.txtSchluessel, FormArt.Normal)
        ListBoxAnpassung(List1, True, FormArt.Normal, BorderStyle.None, FormName.DravenoMan)
        RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub
#End Region

    Private Sub DravenoMANager_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Info_Zeile("DEBUG", "--- Adressenverwaltung wurde aufgerufen ---", "", False)

        Call SpaltenBreite_laden_Tabelle("DravenoMANager", LvUeberweisungen)

        Dim LStr_Temp As String

        ' Each load step has its own Try, so a failure in one step still lets the later ones run.
        Try
            Call FIMANKoordinaten.Fenster_Koordinaten_laden("DravenoMANager", Me, 819, 631)

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KOORD_DravenoMANager", ex, ex.Message, True, True, False)
        End Try
        Try

            ' The length limit for remarks comes from the server, so it is set at load time and
            ' not in the designer.
            txtBemerkung.MaxLength = MaxLaenge_Nachrichtenfeld(GSQLServer)


            ' Text1 is filled only here. The Word, mail and clipboard actions index into it and
            ' fail if Load stopped before all 27 entries were added.
            Text1.Add(txtSchluessel)
            Text1.Add(txtAnrede)
            Text1.Add(txtNachname)
            Text1.Add(txtVorname)
            Text1.Add(txtTitel)
            Text1.Add(txtStrasse)
            Text1.Add(txtPLZ1)
            Text1.Add(txtOrt1)
            Text1.Add(txtPostfach)
            Text1.Add(txtPLZ2)
            Text1.Add(txtOrt2)
            Text1.Add(txtTelefon)
            Text1.Add(txtTelefax)
            ' Index 13 is Text113a, not dtpGeburtstag. Its text is what Adressen_uebernehmen
            ' writes under the "geburtsdatum" key.
            Text1.Add(Text113a)
            Text1.Add(TxtBeruf)
            Text1.Add(txtKundennummer)
            Text1.Add(txtZahlungsziel)
            Text1.Add(txtBranche)
            Text1.Add(txtForderungskonto)
            Text1.Add(txtErloeskonto)
            Text1.Add(txtBank)
            Text1.Add(txtBLZ)
            Text1.Add(txtKontoNummer)
            Text1.Add(TxtEMailAdresse)
            Text1.Add(txtIBAN)
            Text1.Add(txtBIC)
            Text1.Add(TxtWWW)


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KOORD_DravenoMANager1", ex, ex.Message, True, True, False)
        End Try


        MBoo_beenden = False
        LStr_Temp = ""
        Try

            Call CreateDataTable(LStr_Temp)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DRAVENO_LOAD", ex, ex.Message, True, True, False)

        End Try
        Try

            Call CreateSuchenTextBox()

            Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Adressenverwaltung")
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KOORD_DravenoMANager2", ex, ex.Message, True, True, False)

        End Try


    End Sub
#End Region

    Public Sub CreateDataTable(LStr_Suchtext As String)

        Try

            Call FIMANAdresse.CreateDataTable_Adressen(List1, LStr_Suchtext, GSQLServer, FIMANMandant.GMandant)
            ' Every reload of the list ends with no address shown, so change and delete stay off
            ' until Darstellen_DRAVENO turns them back on.
            Me.BtnAendern.Enabled = False
            Me.BtnLoeschen.Enabled = False
        Catch Ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_CreateDataTable", Ex, Ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Darstellen_DRAVENO()

        Try


            ' Str$ puts a leading space before non-negative numbers, so 42 shows as " 42". Val
            ' ignores that space when the label is read back for deletion, and the "nr" clipboard
            ' key stores the text with the space.
            Me.lblDravenoNummer.Text = Str$(GT_Adressen_Daten.NR)

            Me.txtSchluessel.Text = GT_Adressen_Daten.SCHLUESSEL
            Me.txtAnrede.Text = GT_Adressen_Daten.ANREDE
            Me.txtNachname.Text = GT_Adressen_Daten.NACHNAME
            Me.txtVorname.Text = GT_Adressen_Daten.VORNAME
            Me.txtTitel.Text = GT_Adressen_Daten.TITEL
            Me.txtStrasse.Text = GT_Adressen_Daten.STRAßE
            Me.txtPLZ1.Text = GT_Adressen_Daten.PLZ1
            Me.txtOrt1.Text = GT_Adressen_Daten.ORT1
            Me.txtPostfach.Text = GT_Adressen_Daten.POSTFACH
            Me.txtPLZ2.Text = GT_Adressen_Daten.PLZ2
            Me.txtOrt2.Text = GT_Adressen_Daten.ORT2
            Me.txtTelefon.Text = GT_Adressen_Daten.TELEFON
            Me.txtTelefax.Text = GT_Adressen_Daten.TELEFAX
            ' GEBURTSTAG holds an OLE Automation day number. 2 becomes 01.01.1900, and anything
            ' Val reads as 0 becomes 30.12.1899. The formatted string is converted back to a Date
            ' for Value.
            Me.dtpGeburtstag.Value = Format(Date.FromOADate(Val(GT_Adressen_Daten.GEBURTSTAG)), "dd.MM.yyyy")
            Me.TxtBeruf.Text = GT_Adressen_Daten.BERUF
            Me.txtKundennummer.Text = GT_Adressen_Daten.KUNDENNR
            Me.txtZahlungsziel.Text = GT_Adressen_Daten.ZAHLUNGSZIEL
            Me.txtBranche.Text = GT_Adressen_Daten.BRANCHE
            Me.txtForderungskonto.Text = GT_Adressen_Daten.KONTO_FORD
            Me.txtErloeskonto.Text = GT_Adressen_Daten.KONTO_ERLÖSE

            Me.txtBank.Text = GT_Adressen_Daten.BANK
            Me.txtBLZ.Text = GT_Adressen_Daten.BLZ
            Me.txtKontoNummer.Text = GT_Adressen_Daten.KONTO
            ' Setting the IBAN text raises TxtIBAN_TextChanged, so the loaded IBAN is checked as
            ' soon as it is shown.
            Me.txtIBAN.Text = GT_Adressen_Daten.IBAN
            ' Setting txtBIC raises TxtBIC_TextChanged, which runs after txtBank was filled above.
            ' It replaces the stored bank name with the looked-up name, or clears it when FindBIC
            ' finds nothing.
            Me.txtBIC.Text = GT_Adressen_Daten.BIC
            Me.TxtEMailAdresse.Text = GT_Adressen_Daten.RESERVE2
            Me.TxtWWW.Text = GT_Adressen_Daten.WWW


            Me.txtBemerkung.Text = GT_Adressen_Daten.BEMERKUNG
            MStr_Adresse = GT_Adressen_Daten.SCHLUESSEL

            Call Belege_auflisten(GT_Adressen_Daten.KONTO, GT_Adressen_Daten.BLZ, GT_Adressen_Daten.IBAN, GT_Adressen_Daten.NR)
            ' Change and delete are enabled only after every field has been filled without an
            ' exception.
            Me.BtnAendern.Enabled = True
            Me.BtnLoeschen.Enabled = True
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Darstellen_DRAVENO", ex, ex.Message, True, True, False)

        End Try
    End Sub

#Region "Adressbelege"
    Public Sub Belege_auflisten(Kontonummer As String, BLZ As String, IBAN As String, Adresse_Schluessel As Integer)

        ' The list is cleared once, and then transfers and journal bookings are appended in that
        ' order.
        Me.LvUeberweisungen.Items.Clear()

        Dim LStr_Empfänger As String = ""
        Dim LStr_Betrag As String = ""
        Dim LStr_Termin As String = ""
        Dim LStr_Verwendung As String = ""
        Dim LInt_Tag As Integer = 0
        Try
            '**************************************
            '*
            '* Überweisung hinzufügen
            '*
            '***************************************
            Dim LList_Ueberweisung As New List(Of FIMANUeberweisungErledigt)
            ' Transfers are matched by account number, bank code and IBAN, not by the address
            ' number used for the journal.
            LList_Ueberweisung = FIMANUeberweisungErledigt.EinzelListe(GSQLServer, Kontonummer, BLZ, IBAN, FIMANMandant.GMandant)
            If LList_Ueberweisung.Count > 0 Then

                Try
                    For Each Work_Überweisung In LList_Ueberweisung
                        Dim PurposeAndRemark1 As String = "" ' Verwendungszweck Zeile 1
                        ' Both purpose lines go into one cell, separated by a line break.
                        PurposeAndRemark1 = Work_Überweisung.VERW1 & Environment.NewLine & Work_Überweisung.VERW2

                        LStr_Empfänger = Work_Überweisung.EMPF_NAME
                        Dim LStr_SollKonto As String = Work_Überweisung.SOLL
                        Dim LStr_HabenKonto As String = Work_Überweisung.HABEN
                        ' The amount is formatted with thousands separators and two decimals.
                        ' Journal amounts below are shown as they come.
                        LStr_Betrag = Helper.Zahlformat(Work_Überweisung.BETRAG, ZAHLFORMAT_ART.Global_mit_Tausender, True, True, 2)
                        ' DATUM is an OLE Automation day number like GEBURTSTAG, shown as
                        ' dd.MM.yyyy.
                        LStr_Termin = Format(Date.FromOADate(Val(Work_Überweisung.DATUM)), "dd.MM.yyyy")
                        LStr_Verwendung = PurposeAndRemark1
                        Dim LStr_Infos As String = ""
                        ' DTA 0, 1 and 2 map to DTA, HBCI and PIN/TAN. Any other value adds no
                        ' tag.
                        If Work_Überweisung.DTA = 0 Then
                            LStr_Infos &= " DTA "
                        End If
                        If Work_Überweisung.DTA = 1 Then
                            LStr_Infos &= " HBCI "
                        End If
                        If Work_Überweisung.DTA = 2 Then
                            LStr_Infos &= " PIN/TAN "
                        End If
                        ' -1 is the Visual Basic value of True, so both -1 and 1 mark a SEPA
                        ' transfer. Tags accumulate, for example " HBCI  SEPA ".
                        If Work_Überweisung.Auslandsueberweisung = -1 Or Work_Überweisung.Auslandsueberweisung = 1 Then
                            LStr_Infos &= " SEPA "
                        End If

                        ' For transfers the row tag is the transfer NR. For bookings it is the
                        ' journal ID, so the Art column tells which table the tag refers to.
                        LInt_Tag = Work_Überweisung.NR
                        Call Belege_auflisten_Zeile("Überweisung", LStr_Empfänger, LStr_SollKonto, LStr_HabenKonto, LStr_Betrag, LStr_Termin, LStr_Verwendung, LStr_Infos, LInt_Tag)
                    Next


                Catch ex As Exception
                    Call Fehler.Anzeige("ERROR", "Belege_auflisten1", ex, ex.Message, True, True, False)
                End Try
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Belege_auflisten2", ex, ex.Message, True, True, False)
        End Try
        '************************************************
        '*
        '* Journal lesen
        '*
        '************************************************
        Try
            ' The journal is read in its own Try, so a failure while listing transfers still
            ' leaves the bookings listed.
            Dim LLis_Zusatzdaten_Adresse As New List(Of FENROLORJournal)
            Dim LStr_Sortierung As String = "joDatum"
            Dim LStr_Abfolge As String = "ASC"
            ' Bookings are filtered by address number and the current booking year and sorted by
            ' date in ascending order.
            LLis_Zusatzdaten_Adresse = FENROLORJournal.ReadListeAdresse(Adresse_Schluessel,
                                                          LStr_Sortierung,
                                                          GStr_BuchungsJahr, GSQLServer, FIMANMandant.GMandant, LStr_Abfolge)
            If LLis_Zusatzdaten_Adresse.Count > 0 Then
                Try
                    For Each N_Jou In LLis_Zusatzdaten_Adresse
                        LStr_Empfänger = ""
                        Dim LStr_SollKonto As String = N_Jou.SollKontoEinzelbuchung_Erstellung
                        Dim LStr_HabenKonto As String = N_Jou.HabenKontoEinzelbuchung_Erstellung
                        LStr_Betrag = N_Jou.BetragEinzelbuchung
                        LStr_Termin = Format(N_Jou.Datum, "dd.MM.yyyy")
                        ' The three text lines are joined with CR LF, and a trailing CR LF follows
                        ' the last one.
                        LStr_Verwendung = N_Jou.Text1 & Chr(13) & Chr(10) & N_Jou.Text2 & Chr(13) & Chr(10) & N_Jou.Text3 & Chr(13) & Chr(10)
                        Dim LStr_Infos As String = ""
                        LInt_Tag = N_Jou.ID


                        Call Belege_auflisten_Zeile("Buchung", LStr_Empfänger, LStr_SollKonto, LStr_HabenKonto, LStr_Betrag, LStr_Termin, LStr_Verwendung, LStr_Infos, LInt_Tag)
                    Next


                Catch ex As Exception
                    Call Fehler.Anzeige("ERROR", "Belege_auflisten1", ex, ex.Message, True, True, False)
                End Try
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_Belege_auflisten3", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Belege_auflisten_Zeile(LStr_Art As String, LStr_Empfaenger As String, LStr_Soll As String, LStr_Haben As String, LStr_Betrag As String, LStr_Termin As String, LStr_Verwendung As String, LStr_Infos As String, LInt_Tag As Integer)
        Try


            Dim lvi As ListViewItem
            ' The sub-items must follow the column order Art, Empfänger, Soll, Haben, Betrag,
            ' Termin, Verwendungszweck, Infos.
            lvi = New ListViewItem(LStr_Art)
            lvi.SubItems.Add(LStr_Empfaenger)
            lvi.SubItems.Add(LStr_Soll)
            lvi.SubItems.Add(LStr_Haben)
            lvi.SubItems.Add(LStr_Betrag)
            lvi.SubItems.Add(LStr_Termin)
            lvi.SubItems.Add(LStr_Verwendung)
            lvi.SubItems.Add(LStr_Infos)

            lvi.Tag = LInt_Tag

            LvUeberweisungen.Items.Add(lvi)

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Belege_auflisten_Zeile", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region
#Region "Hilfe DRAVENO"
    Public Sub Hilfe_Assistent()
        Try

            Dim LFrm_Assistent As New AssistentAllgemein

            LFrm_Assistent.ModulName = "Assistent für 'Adressenverwaltung'"
            LFrm_Assistent.ModulVerwendung = "'Adressenverwaltung' verwenden"
            LFrm_Assistent.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Adressenverwaltung'"
            LFrm_Assistent.Info = "Sie können hier Ihre Adressen für Offene Posten, Rechnungs-/Angebots-Erstellung, Überweisungen, etc. verwalten. Die Adressen werden als Liste auf der linken Seite dargestellt. Durch anklicken, wird die Adresse rechts angezeigt."
            LFrm_Assistent.OfflineHilfe = "OFFLINE_HILFE_Adressenverwaltung"
            LFrm_Assistent.Show()
            Vordergrund(LFrm_Assistent, VordergrundArt.BringToFront)
            Call Hauptmenue_MDIForm_Refresh()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_Hilfe_Assistent", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region
#Region "Stammdatenübernahme"
    Public Sub AdressenStamm_uebernehmen()

        Try

            GT_Adressen_Daten.SCHLUESSEL = Me.txtSchluessel.Text
            GT_Adressen_Daten.ANREDE = Me.txtAnrede.Text
            GT_Adressen_Daten.NACHNAME = Me.txtNachname.Text
            GT_Adressen_Daten.VORNAME = Me.txtVorname.Text
            GT_Adressen_Daten.TITEL = Me.txtTitel.Text
            GT_Adressen_Daten.STRAßE = txtStrasse.Text
            GT_Adressen_Daten.PLZ1 = txtPLZ1.Text
            GT_Adressen_Daten.ORT1 = txtOrt1.Text
            GT_Adressen_Daten.POSTFACH = txtPostfach.Text
            GT_Adressen_Daten.PLZ2 = txtPLZ2.Text
            GT_Adressen_Daten.ORT2 = txtOrt2.Text
            GT_Adressen_Daten.TELEFON = txtTelefon.Text
            GT_Adressen_Daten.TELEFAX = txtTelefax.Text
            ' DateValue drops the time of day, so the stored number is a whole day count. A picker
            ' set to Now() by Adressen_Neu therefore saves only the date.
            GT_Adressen_Daten.GEBURTSTAG = CDbl(Str(DateValue(CStr(dtpGeburtstag.Value)).ToOADate()))
            GT_Adressen_Daten.BERUF = TxtBeruf.Text
            GT_Adressen_Daten.KUNDENNR = txtKundennummer.Text
            GT_Adressen_Daten.ZAHLUNGSZIEL = txtZahlungsziel.Text
            GT_Adressen_Daten.BRANCHE = txtBranche.Text
            GT_Adressen_Daten.KONTO_FORD = txtForderungskonto.Text
            GT_Adressen_Daten.KONTO_ERLÖSE = txtErloeskonto.Text

            GT_Adressen_Daten.BANK = txtBank.Text
            GT_Adressen_Daten.BLZ = txtBLZ.Text
            GT_Adressen_Daten.KONTO = txtKontoNummer.Text
            ' Spaces are removed again here because code paths such as Darstellen_DRAVENO and
            ' Command3 set the text without going through the key handlers.
            GT_Adressen_Daten.IBAN = txtIBAN.Text.Replace(" ", "")
            GT_Adressen_Daten.BIC = txtBIC.Text.Replace(" ", "")
            GT_Adressen_Daten.RESERVE2 = TxtEMailAdresse.Text
            GT_Adressen_Daten.WWW = TxtWWW.Text
            GT_Adressen_Daten.BEMERKUNG = txtBemerkung.Text

            '' OK, nun sind alle Daten des Draveno_stammes in den 
            '' Arbeitsspeicher übertragen. Sind auch die Daten richtig
            '' eingegeben und sinnvoll ?
            DravenoStamm_pruefen()

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AdressenStamm_uebernehmen", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region
#Region "Datensatz löschen"
    ''' <summary>
    ''' LStr_Adrevaname only labels the info line. The record to delete is chosen by the number in
    ''' lblDravenoNummer.
    ''' </summary>
    Private Sub Löschen_Stammdaten(LStr_Adrevaname As String)

        Call Info_Zeile("INFO", LStr_Adrevaname & ": " & "lösche Stammdaten", "", False)

        MBoo_Suchbegriff_aendern = True
        Call OKON()
        Dim LBoo_OK As Boolean = False
        Try

            LBoo_OK = GT_Adressen_Daten.Delete(Val(Me.lblDravenoNummer.Text), GSQLServer, FIMANMandant.GMandant)
            If LBoo_OK = False Then
                Call Agenten_Speak("Adresse löschen", "Diese Adresse konnte nicht gelöscht werden", True, True, AgentenSpeakIcons.Achtung)
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Draveno/Löschen_Stammdaten", ex, ex.Message, True, True, False)
        End Try

        ' These steps run even when the delete failed, so the form is always cleared and the list
        ' refreshed.
        Adressen_Neu()
        Call Suchen()
        Call OKOFF()

    End Sub
#End Region

    ' Suchfeld

    Private Sub SuchenTextbox_GotFocus(sender As Object, e As EventArgs) Handles SuchenTextbox.GotFocus
    End Sub

    Private Sub SuchenTextbox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextbox.KeyPress
        Call SuchenTextbox_TextChanged(sender, e)
        BingBlogger(e)
    End Sub

    Private Sub SuchenTextbox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextbox.TextChanged
        Call Suchen()
    End Sub

    Private Sub Suchen()
        Try
            Dim LStr_Suchtext As String = SuchenTextbox.Text
            Call CreateDataTable(LStr_Suchtext)

        Catch Ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_suchen", Ex, Ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub SuchenZurueck_Click(sender As Object, e As EventArgs)
        SuchenTextbox.Text = ""
    End Sub



#Region "Klicken in Adresse"
    Private Sub List1_Click(sender As Object, e As EventArgs) Handles List1.Click
        ' SelectedValue carries the address number. If the read returns False, the fields keep
        ' showing the previous address.
        If Adresse_aus_DB_lesen(CInt(Me.List1.SelectedValue)) = True Then
            Call Darstellen_DRAVENO()
        End If
    End Sub
#End Region


    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Try
            Using LFrm_BLZ As New BankLeitZahlen
            LFrm_BLZ.BootVerzeichnis = BootPfad()
            LFrm_BLZ.Server = GSQLServer
            LFrm_BLZ.ShowDialog()

            If LFrm_BLZ.BankLeitZahlen_übernommen = True Then

                txtBLZ.Text = LFrm_BLZ.Nummer
                txtBank.Text = LFrm_BLZ.Bankname
                ' The BIC is set last, so its TextChanged lookup can overwrite or clear the bank
                ' name that was just taken from the dialog.
                txtBIC.Text = LFrm_BLZ.BIC

            End If
            End Using


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager:Command3_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

#Region "Hilfe und Browser"

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Adressenverwaltung")
    End Sub
#End Region

    Private Sub Aendern()
        ' The form fields go into GT_Adressen_Daten before the write, and the write is given only
        ' the server. Reversing the order would store the previous record.
        Call AdressenStamm_uebernehmen()
        If DravenoStamm_aendern(GSQLServer) = True Then
            ' On success the fields are cleared and the list is reloaded, which also disables
            ' change and delete.
            Call Adressen_Neu()
            Call Suchen()
        Else
            Call Agenten_Speak("Fehler bei Änderung", "Ein Fehler ist bei der Änderung des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Private Sub Hinzufuegen()
        Call AdressenStamm_uebernehmen()
        If Adressen_Modul.DravenoStamm_schreiben(GSQLServer) = True Then
            Call Adressen_Neu()
            Call Suchen()
        Else
            Call Agenten_Speak("Fehler beim Hinzufügen", "Ein Fehler ist beim Hinzufügen des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Private Sub Loeschen()
        Try
            ' Deleting is refused while the shared busy flag is set. The flag is set here for the
            ' duration of the delete.
            If GBoo_Berechnung_läuft = False Then
                Dim LInt_Abfrage As Integer = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?",
                             vbYesNo, "Datensatz löschen")
                ' 6 is the MsgBox result for Yes. Any other answer leaves the record untouched.
                If LInt_Abfrage = 6 Then
                    GBoo_Berechnung_läuft = True

                    Call Löschen_Stammdaten(MStr_Adresse)
                    ' Löschen_Stammdaten catches its own delete errors, so this line is reached
                    ' and the flag is cleared.
                    GBoo_Berechnung_läuft = False
                End If
            Else
                Call Agenten_Speak("Stammdaten löschen", "Es laufen derzeit Berechnungen. Bitte den Löschauftrag später nochmals erteilen.", True, True, AgentenSpeakIcons.Info)
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_Loeschen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Modul_beenden()
        'Beenden des Moduls und Rückkehr zum Hauptmenü

        MBoo_änderung = False
        GBoo_keine_Übernahme = False
        Adressen_leer()
        Close()
    End Sub


    Public Sub Adressen_Neu()

        Try
            Me.txtSchluessel.Text = ""
            Me.txtAnrede.Text = ""
            Me.txtNachname.Text = ""
            Me.txtVorname.Text = ""
            Me.txtTitel.Text = ""
            Me.txtStrasse.Text = ""
            Me.txtPLZ1.Text = ""
            Me.txtOrt1.Text = ""
            Me.txtPostfach.Text = ""
            Me.txtPLZ2.Text = ""
            Me.txtOrt2.Text = ""
            Me.txtTelefon.Text = ""
            Me.txtTelefax.Text = ""
            Me.dtpGeburtstag.Value = Now()
            Me.TxtBeruf.Text = ""
            Me.txtKundennummer.Text = ""
            Me.txtZahlungsziel.Text = ""
            Me.txtBranche.Text = ""
            Me.txtForderungskonto.Text = ""
            Me.txtErloeskonto.Text = ""

            Me.txtBank.Text = ""
            Me.txtBLZ.Text = ""
            Me.txtKontoNummer.Text = ""
            Me.txtIBAN.Text = ""
            Me.txtBIC.Text = ""
            Me.TxtEMailAdresse.Text = ""
            Me.TxtWWW.Text = ""
            Me.txtBemerkung.Text = ""
            ' MStr_Adresse follows the shown record and only names the address in the delete info
            ' line.
            MStr_Adresse = ""
            ' No address is shown any more: its number goes, and change and delete stay off until
            ' Darstellen_DRAVENO shows one again.
            Me.lblDravenoNummer.Text = ""
            Me.BtnAendern.Enabled = False
            Me.BtnLoeschen.Enabled = False
            Me.txtSchluessel.Focus()

            MBoo_änderung = False
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_neu", ex, ex.Message, True, True, False)
        End Try

    End Sub

#Region "Adresse übergeben"

    Private Sub UebergabeWord()
        '''' Adressdaten an Word übergeben
        Try
            Dim WordBasic
            Dim Start_zeile As String
            ' The result is Anrede, then Nachname and Vorname on one line, then Titel, then
            ' Straße, a blank line, and PLZ and Ort on the last line.
            Start_zeile = Text1(1).Text & Chr(13)
            Start_zeile &= Text1(2).Text & " "
            Start_zeile &= Text1(3).Text & Chr(13)
            Start_zeile &= Text1(4).Text & Chr(13)
            Start_zeile &= Text1(5).Text & Chr(13) & Chr(13)
            Start_zeile &= Text1(6).Text & " "
            Start_zeile &= Text1(7).Text

            If Helper.Trim(Start_zeile) <> "" Then
                ' Late binding through an untyped variable: an empty path with a class name starts
                ' a new automation instance.
                WordBasic = GetObject("", "Word.Basic")
                WordBasic.einfügen(Start_zeile)
                ' The form is hidden rather than closed, so it keeps its state; the result ends a
                ' ShowDialog as Übernehmen does.
                Me.DialogResult = DialogResult.OK
                Me.Hide()
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_UebergabeWord", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "Adressübernahme für Überweisungen "
    Public Sub Adressen_uebernehmen()
        Try


            ' Slots 0 to 26 follow Text1 by index, but the loop copies only 0 to 25. Slot 26 gets
            ' the address number instead of TxtWWW, so the web address never reaches the clipboard
            ' section.
            Dim LStr_Zwischenspeicher(26) As String
            Dim LInt_Save As Integer

            Dim I As Integer = 0
            Do
                LStr_Zwischenspeicher(I) = Text1(I).Text
                I += 1
            Loop Until I > 25

            LStr_Zwischenspeicher(26) = Me.lblDravenoNummer.Text

            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "Schluessel", LStr_Zwischenspeicher(0), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "anrede", LStr_Zwischenspeicher(1), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "nachname", LStr_Zwischenspeicher(2), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "vorname", LStr_Zwischenspeicher(3), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "titel", LStr_Zwischenspeicher(4), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "straße", LStr_Zwischenspeicher(5), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "plz1", LStr_Zwischenspeicher(6), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "ort1", LStr_Zwischenspeicher(7), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "postfach", LStr_Zwischenspeicher(8), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "plz2", LStr_Zwischenspeicher(9), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "ort2", LStr_Zwischenspeicher(10), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "telefon", LStr_Zwischenspeicher(11), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "telefax", LStr_Zwischenspeicher(12), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "geburtsdatum", LStr_Zwischenspeicher(13), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "beruf", LStr_Zwischenspeicher(14), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "kundennr", LStr_Zwischenspeicher(15), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "zahlungsziel", LStr_Zwischenspeicher(16), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "branche", LStr_Zwischenspeicher(17), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto_ford", LStr_Zwischenspeicher(18), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto_erlöse", LStr_Zwischenspeicher(19), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "bank", LStr_Zwischenspeicher(20), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "blz", LStr_Zwischenspeicher(21), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto", LStr_Zwischenspeicher(22), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "Mail", LStr_Zwischenspeicher(23), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "iban", LStr_Zwischenspeicher(24), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "bic", LStr_Zwischenspeicher(25), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "nr", LStr_Zwischenspeicher(26), INI_Gruppe.Adrevaspeicher)

            ' Hide keeps the form instance and its fields for whatever reads the clipboard section
            ' next.
            GBoo_keine_Übernahme = True
            ' The result ends a ShowDialog with its closed events, which enable again the windows it disabled.
            Me.DialogResult = DialogResult.OK
            Me.Hide()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "qeiUebernehmen_MenuItemActivated", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Public Sub Adressen_leer()
        Try


            ' Unlike Adressen_uebernehmen, this loop runs to 26, so all 27 keys, including "nr",
            ' are written empty.
            Dim LStr_Zwischenspeicher(26) As String
            Dim LInt_Save As Integer

            Dim I As Integer = 0
            Do
                LStr_Zwischenspeicher(I) = ""
                I += 1
            Loop Until I > 26

            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "Schluessel", LStr_Zwischenspeicher(0), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "anrede", LStr_Zwischenspeicher(1), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "nachname", LStr_Zwischenspeicher(2), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "vorname", LStr_Zwischenspeicher(3), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "titel", LStr_Zwischenspeicher(4), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "straße", LStr_Zwischenspeicher(5), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "plz1", LStr_Zwischenspeicher(6), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "ort1", LStr_Zwischenspeicher(7), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "postfach", LStr_Zwischenspeicher(8), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "plz2", LStr_Zwischenspeicher(9), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "ort2", LStr_Zwischenspeicher(10), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "telefon", LStr_Zwischenspeicher(11), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "telefax", LStr_Zwischenspeicher(12), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "geburtsdatum", LStr_Zwischenspeicher(13), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "beruf", LStr_Zwischenspeicher(14), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "kundennr", LStr_Zwischenspeicher(15), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "zahlungsziel", LStr_Zwischenspeicher(16), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "branche", LStr_Zwischenspeicher(17), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto_ford", LStr_Zwischenspeicher(18), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto_erlöse", LStr_Zwischenspeicher(19), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "bank", LStr_Zwischenspeicher(20), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "blz", LStr_Zwischenspeicher(21), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "konto", LStr_Zwischenspeicher(22), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "Mail", LStr_Zwischenspeicher(23), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "iban", LStr_Zwischenspeicher(24), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "bic", LStr_Zwischenspeicher(25), INI_Gruppe.Adrevaspeicher)
            LInt_Save = INIFile.Schreiben("Draveno_Zwischenspeicher", "nr", LStr_Zwischenspeicher(26), INI_Gruppe.Adrevaspeicher)

            GBoo_keine_Übernahme = True

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "qeiUebernehmen_MenuItemActivated", ex, ex.Message, True, True, False)

        End Try

    End Sub

#End Region


#Region "e-Mail versenden"
    Private Sub Mail_schreiben()
        Try

            ' Index 23 of Text1 is TxtEMailAdresse, which is used as the recipient; sender and server
            ' are the mail settings, used as Mail_versenden_SMTP uses them.
            Dim Mailer As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage(FIMANMail.GStr_eMail_Absender, Text1(23).Text)
            With Mailer
                .Subject = ""
                .Body = ""

                .Priority = System.Net.Mail.MailPriority.Normal
            End With
            Try
                Dim Client As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient(FIMANMail.GStr_eMail_SMTP, CInt(FIMANMail.GStr_eMail_SMTP_Port))
                Client.EnableSsl = FIMANMail.GBoo_eMail_SMTP_SSL
                Client.Credentials = New System.Net.NetworkCredential(FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort)

                Client.[Send](Mailer)
                Call Agenten_Speak("Email Sende Status", "Ihre Adresse wurde erfolgreich übergeben.", True, True, AgentenSpeakIcons.Info)

            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "qeiEMail_MenuItemActivated", ex, ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DravenoManager_Mail_schreiben", ex, ex.Message, True, True, False)
        End Try

    End Sub
#End Region

    Private Sub SuchenButton_Click(sender As Object, e As EventArgs)
        Call Suchen()
    End Sub

    Private Sub List1_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles List1.QueryAccessibilityHelp

    End Sub

    Private Sub List1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' FarbenFestlegen touches the designer controls, so it has to follow InitializeComponent.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()

    End Sub

#Region "ComboBox BIC"
    Private Sub TxtIBAN_TextChanged(sender As Object, e As EventArgs) Handles txtIBAN.TextChanged
        Call Ueberweisungs_Modul.IBAN_pruefen(txtIBAN, FormArt.Normal)
    End Sub

    ''' <summary>
    ''' This lookup runs on every change to the BIC, whether typed or set from code. When there is
    ''' no match, only the bank name is cleared and the typed BIC stays.
    ''' </summary>
    Private Sub TxtBIC_TextChanged(sender As Object, e As EventArgs) Handles txtBIC.TextChanged
        Try
            ' mit BIC suchen
            Dim FIMANBLZ As New FIMANBankleitzahlen
            If FIMANBLZ.FindBIC(txtBIC.Text, GSQLServer, FIMANMandant.GMandant) Then
                txtBank.Text = FIMANBLZ.bzBezeichnung
                txtBIC.Text = FIMANBLZ.bzBIC
            Else
                txtBank.Text = ""
            End If
        Catch Ex As Exception
            Call Fehler.Anzeige("ERROR", "Text6_TextChanged", Ex, Ex.Message, True, True, False)
        End Try
    End Sub
#End Region

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Call Modul_beenden()
    End Sub

    Private Sub BtnNeu_Click(sender As Object, e As EventArgs) Handles BtnNeu.Click
        Call Adressen_Neu()
    End Sub

    Private Sub BtnHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnHinzufuegen.Click
        Call Hinzufuegen()
    End Sub

    Private Sub BtnAendern_Click(sender As Object, e As EventArgs) Handles BtnAendern.Click
        Call Aendern()
    End Sub

    Private Sub BtnLoeschen_Click(sender As Object, e As EventArgs) Handles BtnLoeschen.Click
        Call Loeschen()
    End Sub

    Private Sub BtnUebernehmen_Click(sender As Object, e As EventArgs) Handles BtnUebernehmen.Click
        Call Adressen_uebernehmen()
    End Sub

    Private Sub BtnUebergabeWord_Click(sender As Object, e As EventArgs) Handles BtnUebergabeWord.Click
        Call UebergabeWord()
    End Sub

    Private Sub BtnMailSchreiben_Click(sender As Object, e As EventArgs) Handles BtnMailSchreiben.Click
        Call Mail_schreiben()
    End Sub

    Private Sub BtnInternet_Click(sender As Object, e As EventArgs) Handles BtnInternet.Click
        Call Internet_Modul.Internet_aufrufen(TxtWWW.Text)
    End Sub

    Private Sub TxtIBAN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIBAN.KeyPress
        ' InStr looks for the key inside a single space, so the test is true only for the space
        ' key.
        If InStr(" ", CStr(e.KeyChar)) > 0 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub TxtBIC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBIC.KeyPress
        If InStr(" ", CStr(e.KeyChar)) > 0 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Removes spaces that did not come through KeyPress, for example pasted text.
    ''' </summary>
    Private Sub TxtIBAN_KeyUp(sender As Object, e As KeyEventArgs) Handles txtIBAN.KeyUp
        txtIBAN.Text = txtIBAN.Text.Replace(" ", "")
    End Sub

    Private Sub TxtBIC_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBIC.KeyUp
        txtBIC.Text = txtBIC.Text.Replace(" ", "")
    End Sub

    Private Sub DravenoMANager_Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("DravenoMANager", Me)
        Call SpaltenBreite_speichern_Tabelle("DravenoMANager", LvUeberweisungen)
    End Sub

    Private Sub RpHilfe_Click(sender As Object, e As EventArgs) Handles RpHilfe.Click
        Call Hilfe_Assistent()
    End Sub
End Class

''' <summary>INI profile of the address cache: the storage profile ABLAGE.INI.</summary>
Public Enum INI_Gruppe
    Adrevaspeicher = INIFile.ENUM_INIPROFIL.INI_ABLAGE_9
End Enum
End Namespace
