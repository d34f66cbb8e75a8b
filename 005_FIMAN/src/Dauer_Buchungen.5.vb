Imports FIMAN.HelperModul
Imports FIMAN.FIBU_Modul
Imports FIMAN.Ueberweisungs_Modul
Imports FIMAN.FIMAN_Speech
Imports FIMAN.Help
Imports FIMAN.Ueberweisungs_Modul.USt_Modul
Imports FIMAN.FIMANMandant
Imports FIMAN.FIMANKontenplan
Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIMANParameter
Imports FIMAN.FIMANSprache
Imports FIMAN.FIMANGlobaleVariable
Imports FIMAN.Dauerbuchungen_Modul
Imports FIMAN.FIMANUeberweisung
Imports FIMAN.FIMANKostenart
Imports FIMAN.FIMANBuchungssatz




Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    Private Sub List5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbUeberweisungen.Click
        Try
            'Überweisung-Anzeigen-----------------------------------------------------------
            If LbUeberweisungen.SelectedIndex >= 0 Then
                'Die angeklickte Überweisung anzeigen
                MInt_aendernUW = Get_Tag(LbUeberweisungen)
                Dim Überweisung As New FIMANUeberweisung
                If Überweisung.DauerLesen(MInt_aendernUW, GSQLServer, GMandant) Then
                    'Die geladenenen Variablen anzeigen
                    CboKreditinstitut.Text = Überweisung.AUFTRAGGEBER_BANK
                    TxtBLZUeberweisung.Text = Überweisung.AUFTRAGGEBER_BLZ
                    txtIBAN.Text = Überweisung.AUFTRAGGEBER_IBAN
                    txtBIC.Text = Überweisung.AUFTRAGGEBER_BIC
                    ' A stored date outside the picker's MinDate/MaxDate throws
                    ' ArgumentOutOfRangeException. The outer Catch then reports it, and the fields
                    ' below keep their previous values.
                    DTPTerminUeberweisung.Value = Überweisung.TERMIN_DATUM
                    DTPTerminUeberweisungEnde.Value = Überweisung.TERMIN_DATUM_ENDE
                    txtEmpfaengerName.Text = Überweisung.EMPFAENGER_NAME
                    Adresse_Schluessel_ID(Überweisung.Adresse_Schluessel, txtEmpfaengerAdresseSchluessel, GSQLServer, GMandant)
                    txtKontoNrEmpfaenger.Text = Überweisung.EMPFAENGER_KONTO
                    txtBLZ.Text = Überweisung.EMPFAENGER_BLZ
                    txtKreditinstitut.Text = Überweisung.EMPFAENGER_BANK
                    txtBetrag.Text = Zahlformat(Überweisung.BETRAG, ZAHLFORMAT_ART.Standard, False, False, 2)
                    txtVerwendungszweck1.Text = Überweisung.VERWENDUNGSZWECK1
                    txtVerwendungszweck2.Text = Überweisung.VERWENDUNGSZWECK2
                    txtVerwendungszweck3.Text = Überweisung.VERWENDUNGSZWECK3
                    'Konto Sollüberweisung  aus Überweisung
                    cboKontoAuftraggeber.Text = Überweisung.AUFTRAGGEBER_KONTO
                    LStrBeleg.Text = Überweisung.BELEG
                    cboKontoSoll_Erstellung.Text = Überweisung.Konto_Soll_Erstellung
                    cboKontoHaben_Erstellung.Text = Überweisung.Konto_Haben_Erstellung
                    cboKontoSoll_Ausgleich.Text = Überweisung.Konto_Soll_Ausgleich
                    cboKontoHaben_Ausgleich.Text = Überweisung.Konto_Haben_Ausgleich
                    'checkBuchen  aus Überweisung
                    sevCheck1.Checked = Überweisung.BUCHEN
                    'cboVerfahren  aus Überweisung
                    cboVerfahren.Text = Überweisung.BANKMETHODE
                    txtEmpfaengerBICDB.Text = Überweisung.EMPFAENGER_BIC
                    txtEmpfaengerIBANDB.Text = Überweisung.EMPFAENGER_IBAN
                    'Nurbuchungsjahrbuchen  aus Überweisung
                    ChkNurBuchungsjahrUeberweisung.Checked = Überweisung.NurBuchungsjahr
                    ChkSteuerrelevanzDU.Checked = Überweisung.Steuerrelevanz
                    CboSteuerrelevanzKategorieDU.Text = Überweisung.SteuerrelevanzKategorie
                    ' The category text is set first and then passed on for display, so both refer
                    ' to the same stored value.
                    Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorieDU, Überweisung.SteuerrelevanzKategorie)

                    chkAusfuehrenAuslandsueberweisungDB.Checked = Überweisung.AUSFUEHREN_SEPA
                    ' IBAN_anzeigen is called directly because CheckedChanged fires only when the
                    ' value actually changes. This keeps the panels in line with the loaded entry
                    ' either way.
                    IBAN_anzeigen(Überweisung.AUSFUEHREN_SEPA)
                    Dim BankMethodeDB As String = Helper.Trim(Überweisung.BANKMETHODE)
                    ' Only the execution flag that matches the stored method's prefix counts. A
                    ' "DTA:" method with only AUSFUEHREN_HBCI set clears sevCheck2.
                    If LeftS(BankMethodeDB, 5) = "HBCI:" And Überweisung.AUSFUEHREN_HBCI = True Then
                        sevCheck2.Checked = True
                    ElseIf LeftS(BankMethodeDB, 4) = "DTA:" And Überweisung.AUSFUEHREN_DTA = True Then
                        sevCheck2.Checked = True
                    ElseIf LeftS(BankMethodeDB, 8) = "PIN/TAN:" And Überweisung.AUSFUEHREN_PIN = True Then
                        sevCheck2.Checked = True
                    Else
                        sevCheck2.Checked = False
                    End If

                    ' Values 0 to 5 map to Option70 to Option75. Any other value leaves the radio
                    ' buttons as they were.
                    MInt_ZeitRhytmus = Überweisung.ZEIT_RHYMTMUS
                    Select Case MInt_ZeitRhytmus
                        Case 0
                            Option70.Checked = True
                        Case 1
                            Option71.Checked = True
                        Case 2
                            Option72.Checked = True
                        Case 3
                            Option73.Checked = True
                        Case 4
                            Option74.Checked = True
                        Case 5
                            Option75.Checked = True
                    End Select

                    'Kostenart  aus Überweisung
                    CbKostenartUeberweisung.SelectedIndex = Überweisung.Kostenart
                    'Ausgabeart  aus Überweisung
                    CbAusgabeArtUeberweisung.SelectedIndex = Überweisung.Ausgabeart
                    'Objekt  aus Überweisung
                    If CbObjektUeberweisung.Items.Count > 0 Then
                        ' If no item's ID matches the stored Objekt, the previous selection stays.
                        ' If several match, the last one wins.
                        For Anzahl2 = 0 To CbObjektUeberweisung.Items.Count - 1
                            Dim MCbNewItem As ObteNix.ListBoxItem = CType(CbObjektUeberweisung.Items(Anzahl2),
                                                                                    ObteNix.ListBoxItem)
                            If CInt(MCbNewItem.ItemID) = Überweisung.Objekt Then
                                CbObjektUeberweisung.SelectedIndex = Anzahl2
                            End If
                        Next Anzahl2
                    End If
                    '------------------------------------------------------------------------------
                    Editieren_anzeigen(True, True, True, True)

                    ' This has its own Try so that a failure in the document button does not undo
                    ' or interrupt the fields already filled.
                    Try
                        'Dokumente
                        Dokument_ButtonAnzeige(BtnDokumentAnsehenUeberweisung, MInt_aendernUW, 12, GSQLServer, GMandant)
                    Catch exp As Exception
                        Fehler.Anzeige("ERROR", "List5_Click", exp, exp.Message, True, True, False)
                    End Try
                End If
            End If
        Catch exp As Exception
            Fehler.Anzeige("ERROR", "Dauerbuchungen_List5_Click", exp, exp.Message, True, True, False)
        End Try
    End Sub

    Private Sub List1_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles LbDauerbuchungen.ChangeUICues
    End Sub

    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbDauerbuchungen.Click
        Try
            If LbDauerbuchungen.SelectedIndex >= 0 Then
                Dauerbuchung_anzeigen()
            End If

        Catch exp As Exception
            Fehler.Anzeige("ERROR", "Dauerbuchungen_List1_Click", exp, exp.Message, True, True, False)
        End Try
    End Sub

    Private Sub Dauerbuchung_anzeigen()
        ' The selected number is stored before the read, so later saves use it even when the read
        ' fails and the old values stay on screen.
        MInt_aendernDB = Get_Tag(LbDauerbuchungen)
        Dim Db As New FIMANDauerbuchung
        If Db.Read(MInt_aendernDB, GSQLServer, GMandant) Then
            'Die geladenen Variablen anzeigen

            txtDauerbuchungBetreff.Text = Db.NAME
            'SollErstellung  aus Dauerbuchungen

            CboDauerbuchungSollErstellung.Text = Db.Konto_Soll_Erstellung

            'Habenerstellung  aus Dauerbuchungen
            CboDauerbuchungHabenErstellung.Text = Db.Konto_Haben_Erstellung

            txtDauerbuchungBetrag.Text = Zahlformat(Db.BETRAG, ZAHLFORMAT_ART.Standard, True, False, 2)

            txtDauerbuchungBuchungstext1.Text = Db.TEXT1
            txtDauerbuchungBuchungstext2.Text = Db.TEXT2
            txtDauerbuchungBuchungstext3.Text = Db.TEXT3
            'SollAusgleich  aus Dauerbuchungen
            CboDauerbuchungSollAusgleich.Text = Db.Konto_Soll_Ausgleich
            'HabenAusgleich  aus Dauerbuchungen
            CboDauerbuchungHabenAusgleich.Text = Db.Konto_Haben_Ausgleich

            ChkNurBuchungsjahrDauerbuchung.Checked = Db.NurBuchungsjahr

            'Termin  aus Dauerbuchungen
            DTPicker1.Value = Db.TERMIN


            'Waehrung aus Dauerbuchungen
            cboWaehrungNormalBuchung.Text = Db.Waehrung


            ChkSteuerrelevanz.Checked = Db.Steuerrelevanz
            Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie, Db.SteuerrelevanzKategorie)

            'Adressen_Schluessel  aus Dauerbuchungen
            Adresse_Schluessel_ID(Db.Adresse_Schluessel, txtDauerbuchungAdressenSchluessel, GSQLServer, GMandant)

            'Frist -----
            Select Case Db.FRIST
                Case 0
                    rbDauerbuchungTaeglich.Checked = True
                Case 1
                    rbDauerbuchungWoechentlich.Checked = True
                Case 2
                    rbDauerbuchung2Woechentlich.Checked = True
                Case 3
                    rbDauerbuchungMonatlich.Checked = True
                Case 4
                    rbDauerbuchungVierteljaehrlich.Checked = True
                Case 5
                    rbDauerbuchungHalbjaehrlich.Checked = True
                Case 6
                    rbDauerbuchungJaehrlich.Checked = True
                Case 7
                    rbDauerbuchung2Monatlich.Checked = True
            End Select

            'Kostenart  aus Dauerbuchungen

            CbKostenartDB.SelectedIndex = Db.Kostenart

            'Ausgabeart  aus Dauerbuchungen
            CbAusgabeArtDB.SelectedIndex = Db.Ausgabeart

            'Objekt  aus Dauerbuchungen
            If CbObjektDB.Items.Count > 0 Then

                ' If no item's ID matches the stored Objekt, the previous selection stays. If
                ' several match, the last one wins.
                For Anzahl2 = 0 To CbObjektDB.Items.Count - 1
                    Dim MCbNewItem As ObteNix.ListBoxItem = CType(CbObjektDB.Items(Anzahl2),
                                                                            ObteNix.ListBoxItem)
                    If CInt(MCbNewItem.ItemID) = Db.Objekt Then
                        CbObjektDB.SelectedIndex = Anzahl2
                    End If
                Next Anzahl2
            End If
            '------------------------------------------------------------------------------
            Editieren_anzeigen(True, True, True, True)


            ' This has its own Try so that a failure in the document button still leaves the
            ' loaded booking on screen.
            Try
                'Dokumente
                Dokument_ButtonAnzeige(BtnDokumentAnsehenDauerbuchung, MInt_aendernDB, 8, GSQLServer, GMandant)
            Catch exp As Exception
                Fehler.Anzeige("ERROR", "List1_Click", exp, exp.Message, True, True, False)
            End Try
            '------------------------------------------
        Else
            Fehler.Anzeige("Fehler beim Lesen", "List1_Click", "Die Dauerbuchung kann nicht gelesen werden", True, False, False)
        End If
    End Sub

    Private Sub List3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbOffeneJahr.Click
        If LbOffeneJahr.Items.Count > 0 Then
            Try
                ' If the list has items but none is selected, SelectedIndex is -1 and Items(-1)
                ' throws. The Catch below reports that case.
                Dim ungefiltert2 As ObteNix.ListBoxItem =
                        CType(LbOffeneJahr.Items(LbOffeneJahr.SelectedIndex), ObteNix.ListBoxItem)
                Dim Nummer_jahr As Integer = CInt(ungefiltert2.ItemID)

                Dim Db As New FIMANDauerbuchung
                If Db.Read(Nummer_jahr, GSQLServer, GMandant) Then
                    'Die geladenen Variablen anzeigen

                    'Sollüberweisung
                    txtOffeneJahrSoll_Erstellung.Text = Db.Konto_Soll_Erstellung

                    'Habenerstellung
                    txtOffeneJahrHaben_Erstellung.Text = Db.Konto_Haben_Erstellung

                    txtOffeneJahrSoll_Ausgleich.Text = Db.Konto_Soll_Ausgleich

                    txtOffeneJahrHaben_Ausgleich.Text = Db.Konto_Haben_Ausgleich

                    'Betrag
                    txtOffeneJahrBetrag.Text = Zahlformat(Db.BETRAG, ZAHLFORMAT_ART.Standard, True, True, 2)

                    txtOffeneJahrBuchungstext1.Text = Db.TEXT1
                    txtOffeneJahrBuchungstext2.Text = Db.TEXT2
                    txtOffeneJahrBuchungstext3.Text = Db.TEXT3

                    '------------------------------------------
                Else
                    Fehler.Anzeige("Fehler beim Lesen", "List3_Click", "Die Dauerbuchung kann nicht gelesen werden",
                                   True, False, False)
                End If
            Catch exp As Exception
                Fehler.Anzeige("ERROR", "Dauerbuchungen_List3_Click", exp, exp.Message, True, True, False)
            End Try
        End If
    End Sub

    Private Sub List4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbOffeneMonat.Click
        If LbOffeneMonat.Items.Count > 0 Then
            Try
                ' If the list has items but none is selected, SelectedIndex is -1 and Items(-1)
                ' throws. The Catch below reports that case.
                Dim ungefiltert As ObteNix.ListBoxItem =
                        CType(LbOffeneMonat.Items(LbOffeneMonat.SelectedIndex), ObteNix.ListBoxItem)
                Dim Nummer_Monat_Jahr As Integer = CInt(ungefiltert.ItemID)
                Dim Db As New FIMANDauerbuchung
                If Db.Read(Nummer_Monat_Jahr, GSQLServer, GMandant) Then
                    'Die geladenen Variablen anzeigen

                    'Sollüberweisung
                    TxtOffeneMonatSoll_Erstellung.Text = Db.Konto_Soll_Erstellung

                    'Habenerstellung
                    TxtOffeneMonatHaben_Erstellung.Text = Db.Konto_Haben_Erstellung

                    TxtOffeneMonatSoll_Ausgleich.Text = Db.Konto_Soll_Ausgleich

                    TxtOffeneMonatHaben_Ausgleich.Text = Db.Konto_Haben_Ausgleich

                    'Betrag
                    TxtOffeneMonatBetrag.Text = Zahlformat(Db.BETRAG, ZAHLFORMAT_ART.Standard, True, True, 2)
                    TxtOffeneMonatText1.Text = Db.TEXT1
                    TxtOffeneMonatText2.Text = Db.TEXT2
                    TxtOffeneMonatText3.Text = Db.TEXT3


                    '------------------------------------------
                Else
                    Fehler.Anzeige("Fehler beim Lesen", "List4_Click", "Die Dauerbuchung kann nicht gelesen werden",
                                   True, False, False)
                End If
            Catch exp As Exception
                Fehler.Anzeige("ERROR", "Dauerbuchungen_List4_Click", exp, exp.Message, True, True, False)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DauerUeberweisungen_hinzufuegen_Click(sender, e)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DauerUeberweisungen_aendern()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImageB5_Click(sender, e)
    End Sub

    Private Sub Dauerbuchung_aendern()

        ' Name, both creation accounts and the amount are required. The settlement accounts may
        ' stay empty.
        If Not txtDauerbuchungBetreff.Text = "" And
           Not CboDauerbuchungSollErstellung.Text = "" And
           Not CboDauerbuchungHabenErstellung.Text = "" And
           Not txtDauerbuchungBetrag.Text = "" Then
            '---Dauerbuchungen----------------------------------------------------------------------------
            Try
                Dim Db As New FIMANDauerbuchung
                Db.NR = MInt_aendernDB
                Db.NAME = txtDauerbuchungBetreff.Text
                Db.TERMIN = DTPicker1.Value
                ' DATUM is set to the current time on every save, not taken from the form.
                Db.DATUM = Now()
                Db.Konto_Soll_Erstellung = CboDauerbuchungSollErstellung.Text
                Db.Konto_Haben_Erstellung = CboDauerbuchungHabenErstellung.Text
                Db.Konto_Soll_Ausgleich = CboDauerbuchungSollAusgleich.Text
                Db.Konto_Haben_Ausgleich = CboDauerbuchungHabenAusgleich.Text

                If Not IsNumeric(txtDauerbuchungBetrag.Text) Then
                    Agenten_Speak("Ändern", "Bitte einen gültigen Betrag eingeben", True, False, AgentenSpeakIcons.Hinweis)
                    Exit Sub
                Else
                    Db.BETRAG = Convert.ToDouble(txtDauerbuchungBetrag.Text)
                End If

                Db.TEXT1 = txtDauerbuchungBuchungstext1.Text
                Db.TEXT2 = txtDauerbuchungBuchungstext2.Text
                Db.TEXT3 = txtDauerbuchungBuchungstext3.Text
                ' The interval is saved from MInt_Frist, not read from the radio buttons.
                ' Dauerbuchung_anzeigen only sets the buttons, so the saved value is whatever
                ' MInt_Frist holds at this point.
                Db.FRIST = MInt_Frist

                Db.Waehrung = cboWaehrungNormalBuchung.Text
                ' This is the reverse of Adresse_Schluessel_ID used when showing the entry, so a
                ' displayed key saves back as the same key.
                Db.Adresse_Schluessel = Adresse_Schluessel_Name(txtDauerbuchungAdressenSchluessel)

                ' Kostenart and Ausgabeart are stored as list positions, so the combo item order
                ' must stay the same between saving and showing. Objekt, in contrast, is stored by
                ' its item ID.
                Db.Kostenart = CbKostenartDB.SelectedIndex
                Db.Ausgabeart = CbAusgabeArtDB.SelectedIndex
                Db.Objekt = Get_Tag(CbObjektDB)

                Db.NurBuchungsjahr = ChkNurBuchungsjahrDauerbuchung.Checked
                'Write Steuerrelevanz
                Db.Steuerrelevanz = ChkSteuerrelevanz.Checked
                Db.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text


                If Not Db.Change(GSQLServer, GMandant) Then
                    Fehler.Anzeige("Fehler beim Ändern", "Dauerbuchungen_aendern",
                                   "Die Dauerbuchung kann nicht gespeichert werden", True, False, False)
                Else
                    ' The form is cleared and the list reloaded only after a successful save. On
                    ' failure the entries stay, so the user can correct them and try again.
                    Dauerbuchung_Felder_Neu()
                    Dauerbuchungen_auflisten()
                End If
            Catch exp As Exception
                Fehler.Anzeige("ERROR", "Dauerbuchungen_aendern", exp, exp.Message, True, True, False)
            End Try
        Else
            Agenten_Speak("Ändern", "Bitte alle Felder ausfüllen", True, False, AgentenSpeakIcons.Hinweis)
        End If
        ' This runs in every branch, including after the missing-fields notice.
        Me.Refresh()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Image4_Click(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Image5_Click(sender, e)
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Dauerbuchungen")
    End Sub

    ''' <summary>
    ''' All modules are hidden first, so only the one made visible here remains shown.
    ''' </summary>
    Private Sub Dauerbuchungen_pflegen()
        Module_ausblenden()

        Dauerbuchungen_auflisten()

        Ribbon1.ActiveTab = RtModul
        Modul_DauerbuchungPflegen.Visible = True
    End Sub

    Private Sub DauerUeberweisungen_pflegen()
        Module_ausblenden()

        DauerUeberweisungen_auflisten()
        Ribbon1.ActiveTab = RtModul
        Modul_UeberweisungPflegen.Visible = True
    End Sub

    Private Sub Faelligkeiten_Monat_anzeigen()
        Module_ausblenden()

        Dauerbuchungen_desMonats_auflisten()
        Modul_offeneDauerbuchungenMonat.Visible = True
    End Sub

    Private Sub Faelligkeiten_Jahr_anzeigen()
        Module_ausblenden()

        Dauerbuchungen_desJahres_auflisten()
        Modul_offeneDauerbuchungenJahr.Visible = True
    End Sub

    Private Sub Hilfe_anzeigen()
        Offline_Hilfe_anzeigen()
    End Sub

    Private Sub Modul_beenden()
        Try
            Me.Close()
        Catch exp As Exception

        End Try
    End Sub

    Private Sub Offene_buchen()
        Module_ausblenden()

        fällige_Dauerbuchungen_auflisten()
        Modul_offeneBuchen.Visible = True
    End Sub

    ''' <summary>
    ''' Both CheckedChanged and Click call this, so one click updates the visibility twice. This
    ''' does no harm because the result depends only on Checked.
    ''' </summary>
    Private Sub chkAuslandsueberweisung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        chkAuslandsueberweisung.CheckedChanged
        Auslandsueberweisung_anzeigen()
    End Sub

    Private Sub chkAuslandsueberweisung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkAuslandsueberweisung.Click
        Auslandsueberweisung_anzeigen()
    End Sub

    Public Sub Auslandsueberweisung_anzeigen()
        txtEmpfaengerBIC.Visible = chkAuslandsueberweisung.Checked
        txtEmpfaengerIBAN.Visible = chkAuslandsueberweisung.Checked
        Label58.Visible = chkAuslandsueberweisung.Checked
        Label59.Visible = chkAuslandsueberweisung.Checked
    End Sub

#Region "Alte Module, nicht bearbeitet"

#Region "Begin View Designer Support"

    Public Sub New()
        InitializeComponent()
        ' This needs the controls created by InitializeComponent, so it must come after it.
        FarbenFestlegen()
    End Sub


#End Region

#Region "Offene Dauerbuchung buchen"

    Public Sub Dauerbuchung_faellig()
        If LvDauerbuchungen.SelectedItems.Count > 0 Then
            Dim dauerbuchungTag As String = Get_TagString(LvDauerbuchungen)
            ' The tag's first character selects the kind: 0 is a recurring booking and 1 is a
            ' standing transfer. Val gives 0 for a non-digit, so such a tag is handled as a
            ' booking. Any other digit does nothing.
            Select Case CInt(Val(LeftS(dauerbuchungTag, 1)))
                Case 0 ' Dauerbuchung
                    Try
                        ' The entry number starts at the third character; the type character and
                        ' the one after it are skipped. For example, a tag of 7 characters yields
                        ' its last 5 as the number. If the rest is not numeric, CInt throws and
                        ' the Catch below reports it.
                        MInt_aendernDB = CInt(Helper.RightS(dauerbuchungTag, Len(dauerbuchungTag) - 2))
                        Dim dbData As New FIMANDauerbuchung
                        If dbData.Read(MInt_aendernDB, GSQLServer, GMandant) Then
                            'Die geladenen Variablen anzeigen

                            'Sollüberweisung
                            TxtOffeneBuchung_Soll.Text = dbData.Konto_Soll_Erstellung

                            'Habenerstellung
                            TxtOffeneBuchung_Haben.Text = dbData.Konto_Haben_Erstellung

                            'SollAusgleich
                            LblKontoSollAusgleich.Text = dbData.Konto_Soll_Ausgleich

                            'HabenAusgleich
                            LblKontoHabenAusgleich.Text = dbData.Konto_Haben_Ausgleich

                            TxtOffeneBuchung_Betrag.Text = Zahlformat(dbData.BETRAG, ZAHLFORMAT_ART.Standard, True, False, 2)
                            TxtOffeneBuchung_Text1.Text = Datum_Wandler(dbData.TEXT1)
                            TxtOffeneBuchung_Text2.Text = Datum_Wandler(dbData.TEXT2)
                            TxtOffeneBuchung_Text3.Text = Datum_Wandler(dbData.TEXT3)

                            ' The booking panel and the transfer panel are shown alternately.
                            ' Voucher number controls appear only for bookings and are hidden
                            ' again in the transfer branch.
                            panUeberweisungBuchen.Visible = False
                            Label2.Visible = True
                            TxtBeleg.Visible = True
                            btnNummer.Visible = True
                            panBuchungssatz.Visible = True
                            panBuchungssatz.BringToFront()
                            RpBuchen.Visible = True
                            RbBuchenFaelligkeiten.Visible = True
                            Ribbon1.ActiveTab = RtFaelligkeiten
                            '------------------------------------------
                        Else
                            Fehler.Anzeige("Fehler beim Lesen", "tlvDauerbuchungen_ClickElement",
                                           "Die Dauerbuchung kann nicht gelesen werden", True, False, False)
                        End If
                    Catch exp As Exception
                        Fehler.Anzeige("ERROR", "Dauerbuchungen_Gitter0_Click1", exp, exp.Message, True, True, False)
                    End Try

                Case 1 ' Überweisung
                    ' als Dauerbuchung buchen
                    Try
                        MInt_aendernUW = CInt(Helper.RightS(dauerbuchungTag, Len(dauerbuchungTag) - 2)) ' Auftragnummer

                        Dim ueBuchung As New FIMANUeberweisung

                        If ueBuchung.DauerLesen(MInt_aendernUW, GSQLServer, GMandant) Then

                            'Die geladenen Variablen anzeigen

                            txtUeberweisungBuchenEmpfaenger.Text = LeftS(ueBuchung.EMPFAENGER_NAME, 27)
                            txtUeberweisungBuchenBetrag.Text = Zahlformat(ueBuchung.BETRAG, ZAHLFORMAT_ART.Standard, True, False, 2)
                            txtUeberweisungBuchenVerwendungszweck1.Text = Datum_Wandler(LeftS(ueBuchung.VERWENDUNGSZWECK1, 27))
                            txtUeberweisungBuchenVerwendungszweck2.Text = Datum_Wandler(LeftS(ueBuchung.VERWENDUNGSZWECK2, 27))
                            txtUeberweisungBuchenVerwendungszweck3.Text = Datum_Wandler(LeftS(ueBuchung.VERWENDUNGSZWECK3, 27))
                            txtEmpfaengerBIC.Text = LeftS(ueBuchung.EMPFAENGER_BIC, 11)
                            txtEmpfaengerIBAN.Text = LeftS(ueBuchung.EMPFAENGER_IBAN, 34)
                            ' Setting Checked fires the check box handlers, which show or hide the
                            ' BIC and IBAN fields to match.
                            chkAuslandsueberweisung.Checked = ueBuchung.AUSFUEHREN_SEPA
                            panBuchungssatz.Visible = False
                            Label2.Visible = False
                            TxtBeleg.Visible = False
                            btnNummer.Visible = False

                            panUeberweisungBuchen.Visible = True
                            panUeberweisungBuchen.BringToFront()
                            RpBuchen.Visible = True
                            RbBuchenFaelligkeiten.Visible = True
                            Ribbon1.ActiveTab = RtFaelligkeiten

                            '------------------------------------------
                        Else
                            Agenten_Speak("Lesefehler", "Die Überweisung kann nicht gelesen werden", True, True, AgentenSpeakIcons.Fehler)
                        End If
                    Catch exp As Exception
                        Fehler.Anzeige("ERROR", "Dauerbuchungen_Gitter0_Click2", exp, exp.Message, True, True, False)
                    End Try
            End Select
        End If
    End Sub


#End Region

    Private Sub Text34_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtBLZ.TextChanged
        ' Variablen deklarieren.
        Try

            Dim bezeichnung As New FIMANBankleitzahlen

            ' The lookup runs on every keystroke. When no bank matches, txtKreditinstitut keeps
            ' its previous text.
            If bezeichnung.Find(txtBLZ.Text, GSQLServer.SQLDatenbankFormat, GSQLServer, GMandant) Then
                txtKreditinstitut.Text = bezeichnung.bzBezeichnung
            Else
            End If
        Catch exp As Exception
            Fehler.Anzeige("ERROR", "Text6_TextChanged", exp, exp.Message, True, True, False)
        End Try
    End Sub


    Private Sub cboKontoAuftraggeber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
            cboKontoAuftraggeber.SelectedIndexChanged
        ' The chart of accounts is reloaded on every selection. The loops read rows 0 to 330 in
        ' columns 0 to 9, so KontoDB must be at least that large. If several rows match, the last
        ' one wins. The combo text is compared untrimmed against the trimmed account number.
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)
        Dim lNummer As Integer
        Dim lAusgabezeile As Integer
        If Not IsNothing(KontoDB) Then
            For lAusgabezeile = 0 To 9
                ' Progress runs from 0 to 100 over the 10 columns. For example, column 4 gives
                ' CInt(100 * 4 / 9) = 44.
                FortschrittsAnzeige(0 + CInt(100 * lAusgabezeile / 9))
                For lNummer = 0 To 330
                If Not Trim(cboKontoAuftraggeber.Text) = "" Then
                    If cboKontoAuftraggeber.Text = (Trim(KontoDB(lNummer, lAusgabezeile).Kontonummer)) Then
                        cboKontoHaben_Erstellung.Text = KontoDB(lNummer, lAusgabezeile).Nummer
                    End If
                End If
                Next lNummer
            Next lAusgabezeile
        Else
        End If
        ' This also runs when KontoDB is Nothing, so the progress display is always switched off.
        FortschrittsAnzeigeOff()
    End Sub

    ''' <summary>
    ''' Both CheckedChanged and Click call IBAN_anzeigen. Repeating it gives the same panel state.
    ''' </summary>
    Private Sub chkAusfuehrenAuslandsueberweisungDB_CheckedChanged(ByVal sender As System.Object,
                                                                   ByVal e As System.EventArgs) _
        Handles _
            chkAusfuehrenAuslandsueberweisungDB.CheckedChanged
        IBAN_anzeigen(chkAusfuehrenAuslandsueberweisungDB.Checked)
    End Sub


    ''' <summary>
    ''' Exactly one of the two panels is visible: BIC for SEPA, sort code otherwise.
    ''' </summary>
    Public Sub IBAN_anzeigen(ByVal SEPA_anzeigen As Boolean)
        Select Case SEPA_anzeigen
            Case True
                'SEPA-Überweisung
                panBIC.Visible = True
                panBLZ.Visible = False
            Case False
                'Überweisung mit Bankleitzahl
                panBIC.Visible = False
                panBLZ.Visible = True
        End Select
    End Sub

    Private Sub txtIBAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIBAN.TextChanged
        IBAN_pruefen(txtIBAN, FormArt.Dauerbuchungen)
    End Sub

    Private Sub txtEmpfaengerIBANDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
            txtEmpfaengerIBANDB.TextChanged
        IBAN_pruefen(txtEmpfaengerIBANDB, FormArt.Dauerbuchungen)
    End Sub

    Private Sub txtEmpfaengerIBAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtEmpfaengerIBAN.TextChanged
        IBAN_pruefen(txtEmpfaengerIBAN, FormArt.Dauerbuchungen)
    End Sub

    Private Sub btnBankBIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBankBIC.Click
        Try
            Dim bankleitzahlfenster As FIMAN_Bankleitzahlen.BankLeitZahlen
            bankleitzahlfenster = New FIMAN_Bankleitzahlen.BankLeitZahlen
            bankleitzahlfenster.BootVerzeichnis = BootPfad()
            bankleitzahlfenster.Server = GSQLServer
            bankleitzahlfenster.ShowDialog()
            If bankleitzahlfenster.BankLeitZahlen_übernommen = True Then
                ' Setting txtBLZ triggers the lookup in Text34_TextChanged. The dialog's bank name
                ' is written afterwards, so it replaces the lookup result. Nothing changes when
                ' the dialog closes without a bank being taken over.
                txtBLZ.Text = bankleitzahlfenster.Nummer
                txtKreditinstitut.Text = bankleitzahlfenster.Bankname

                txtBIC.Text = bankleitzahlfenster.BIC

            End If
        Catch exp As Exception
            Fehler.Anzeige("ERROR", "DauerBuchungen:roCommand2_Click", exp, exp.Message, True, True, False)
        End Try
    End Sub

    Private Sub chkAusfuehrenAuslandsueberweisungDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
            chkAusfuehrenAuslandsueberweisungDB.Click
        IBAN_anzeigen(chkAusfuehrenAuslandsueberweisungDB.Checked)
    End Sub

#End Region

End Class
