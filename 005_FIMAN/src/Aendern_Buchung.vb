Public Class Aendern_Buchung


    Private MBoo_SUPERVISOR As Boolean
    Private MStr_Beleg, MStr_Soll, MStr_Haben As String
    Private MDou_Betrag As Double
    Private MInt_Ok As Integer
    Private MStr_BuchungsText1, MStr_BuchungsText2, MStr_BuchungsText3 As String
    Private MInt_Buchungsart As Integer

    Private Mjournal As New FIMANJournal

    Private MInt_ID As Integer

    ''' <summary>
    ''' Set this before Show, because Load reads the entry with this key.
    ''' </summary>
    Public Property ID() As Integer
        Get
            ID = MInt_ID
        End Get
        Set(value As Integer)
            MInt_ID = value
        End Set
    End Property


    ''' <summary>
    ''' The position is saved under the key "BuchungAendern". Load reads it back under the same key.
    ''' </summary>
    Private Sub Aendern_Buchung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Kooordinaten speichern
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("BuchungAendern", Me)
    End Sub


    ''' <summary>
    ''' Called from the constructor after InitializeComponent, so all controls already exist.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FormART_HAUPT)


        Me.Panel1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.FormART_HAUPT)
        FIMANFarben.RibbonAnpassung(Me.Ribbon1, False, False, 200)

        FIMANFarben.Schriftanpassung(Me.rdbBuchungsart1, FormArt.FormART_HAUPT)
        FIMANFarben.Schriftanpassung(Me.rdbBuchungsart2, FormArt.FormART_HAUPT)
        FIMANFarben.Schriftanpassung(Me.rdbBuchungsart3, FormArt.FormART_HAUPT)
        FIMANFarben.Schriftanpassung(Me.rdbBuchungsart4, FormArt.FormART_HAUPT)
        FIMANFarben.LabelAnpassung(Me.rdbBuchungsart5, FormArt.FormART_HAUPT)
        FIMANFarben.LabelAnpassung(Me.ChkSteuerrelevanz, FormArt.FormART_HAUPT)

        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.FormART_HAUPT)
        FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.FormART_HAUPT)

        FIMANFarben.ButtonAnpassung(Me.btnDatum, FormArt.FormART_HAUPT, False)
    End Sub


    Private Sub Aendern_Buchung_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call HelperModul.Info_Zeile("INFO", "Buchungssätze anpassen", "", False)

        'Koordinaten laden
        Try
            Call FIMANKoordinaten.Fenster_Koordinaten_laden("BuchungAendern", Me, Me.Width, Me.Height)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KOORD_Aendern", ex, ex.Message, True, True, False)
        End Try

        'Buchungsart wird ausgelesen und angezeigt
        rdbBuchungsart1.Text = FIBU_Global.GT_BuchungsArt(0, FIMANSprache.GInt_Sprache).TEXT
        rdbBuchungsart2.Text = FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).TEXT
        rdbBuchungsart3.Text = FIBU_Global.GT_BuchungsArt(2, FIMANSprache.GInt_Sprache).TEXT
        rdbBuchungsart4.Text = FIBU_Global.GT_BuchungsArt(3, FIMANSprache.GInt_Sprache).TEXT

        Call Waehrung_auflisten()

        Call HelperModul.Steuerrelevanz_auflisten(Me.ChkSteuerrelevanz, Me.CboSteuerrelevanzKategorie)

        MBoo_SUPERVISOR = False
        Dim LBoo_Erfolg As Boolean = False

        ' MInt_ID must be set through ID before the form loads. If the read fails, the fields stay
        ' empty.
        LBoo_Erfolg = Mjournal.Read(MInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If LBoo_Erfolg Then
            Call Buchung_anzeigen(LBoo_Erfolg)
        End If

        HelpProvider1.SetHelpKeyword(CType(Me, Control), "OFFLINE_HILFE_Journal")
    End Sub


    ''' <summary>
    ''' LBoo_Erfolg is reused only as a scratch result for the statement reads.
    ''' </summary>
    Private Sub Buchung_anzeigen(LBoo_Erfolg As Boolean)
        'Buchung anzeigen
        TxtBeleg.Text = Mjournal.Beleg.TrimEnd()
        TxtDatum.Text = Format(Mjournal.Datum, "dd.MM.yyyy")
        TxtBetrag.Text = Helper.Zahlformat(Mjournal.BetragEinzelbuchung, ZAHLFORMAT_ART.STANDARD, False, False, 2)
        TxtText1.Text = Mjournal.Text1.TrimEnd()
        TxtText2.Text = Mjournal.Text2.TrimEnd()
        TxtText3.Text = Mjournal.Text3.TrimEnd()

        TxtText4.Text = Mjournal.Text4.TrimEnd()
        TxtText5.Text = Mjournal.Text5.TrimEnd()
        TxtText6.Text = Mjournal.Text6.TrimEnd()

        LblKontoSoll_Erstellung.Text = Mjournal.SollKontoEinzelbuchung_Erstellung
        LbLKontoHaben_Erstellung.Text = Mjournal.HabenKontoEinzelbuchung_Erstellung

        TxtKontoSoll_Erstellung.Text = Helper.Trim(Mjournal.SollKontoEinzelbuchung_Erstellung)
        TxtKontoHaben_Erstellung.Text = Helper.Trim(Mjournal.HabenKontoEinzelbuchung_Erstellung)

        LblKontoSoll_Ausgleich.Text = Mjournal.SollKontoEinzelbuchung_Ausgleich
        LblKontoHaben_Ausgleich.Text = Mjournal.HabenKontoEinzelbuchung_Ausgleich
        TxtKontoSoll_Ausgleich.Text = Helper.Trim(Mjournal.SollKontoEinzelbuchung_Ausgleich)
        TxtKontoHaben_Ausgleich.Text = Helper.Trim(Mjournal.HabenKontoEinzelbuchung_Ausgleich)

        FIMANAdresse.Adresse_Schluessel_ID(Mjournal.Adresse_Schluessel, TxtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Label1.Text = Mjournal.SOLLNR.ToString()
        Label2.Text = Mjournal.HABENNR.ToString()

        'Auslesen einer evtl. Kontoart
        If Mjournal.SOLLNR > 0 Then
            Dim LTMP_Kontoauszug As FIMANKontoauszug
            LTMP_Kontoauszug = New FIMANKontoauszug
            LBoo_Erfolg = LTMP_Kontoauszug.Read(Mjournal.SOLLNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If LBoo_Erfolg Then
                Bezeichnung19.Text = LTMP_Kontoauszug.Art
                'Buchungsatzart noch feststellen
                FIBU_Modul.T_Buch.ART = LTMP_Kontoauszug.Art
            End If
        End If
        If Mjournal.HABENNR > 0 Then
            Dim LTMP_Kontoauszug As FIMANKontoauszug
            LTMP_Kontoauszug = New FIMANKontoauszug
            LBoo_Erfolg = LTMP_Kontoauszug.Read(Mjournal.HABENNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If LBoo_Erfolg Then
                Bezeichnung19.Text = LTMP_Kontoauszug.Art
                'Buchungsatzart noch feststellen
                FIBU_Modul.T_Buch.ART = LTMP_Kontoauszug.Art
            End If
        End If

        ChkSteuerrelevanz.Checked = Mjournal.Steuerrelevanz
        Call HelperModul.Anzeige_Steuerrelevanz(Me.CboSteuerrelevanzKategorie, Mjournal.SteuerrelevanzKategorie)

        ' Only entries with both account numbers can be changed. The type code is compared with
        ' the codes of language 0. An unknown code maps to 4, which disables BtnAendern in
        ' Art_anzeigen.
        If Mjournal.SOLLNR > 0 And Mjournal.HABENNR > 0 Then
            If FIBU_Modul.T_Buch.ART = FIBU_Global.GT_BuchungsArt(0, 0).Code Then
                MInt_Buchungsart = 0
            ElseIf FIBU_Modul.T_Buch.ART = FIBU_Global.GT_BuchungsArt(1, 0).Code Then
                MInt_Buchungsart = 1
            ElseIf FIBU_Modul.T_Buch.ART = FIBU_Global.GT_BuchungsArt(2, 0).Code Then
                MInt_Buchungsart = 2
            ElseIf FIBU_Modul.T_Buch.ART = FIBU_Global.GT_BuchungsArt(3, 0).Code Then
                MInt_Buchungsart = 3
            Else
                MInt_Buchungsart = 4
            End If

            BtnAendern.Enabled = True

            Call Art_anzeigen()
        Else
            BtnAendern.Enabled = False
        End If

        SSPanel2.Visible = False
        ' For a splitting entry, the creation account fields are locked and the marker picture is
        ' shown with its tooltip.
        If Mjournal.Splitting Then
            ttAendern.SetToolTip(picSplittingbuchung, "Dies ist eine Splitting-Buchung !" + Help.NewLine() + "Es kann nur eine Text-Änderung vorgenommen werden !")
            TxtKontoSoll_Erstellung.Enabled = False
            TxtKontoHaben_Erstellung.Enabled = False
            picSplittingbuchung.Visible = True
        Else
            picSplittingbuchung.Visible = False
        End If

        Label1.Text = Mjournal.SOLLNR.ToString()
        Label2.Text = Mjournal.HABENNR.ToString()

        cboWaehrungEB.Text = Mjournal.Waehrung

        If cboWaehrungEB.Text.Trim = "" Then
            BtnAendern.Enabled = False
        End If

    End Sub


#Region "Hinzufügen von Waehrung-Cobox"
    Private Sub Waehrung_auflisten()
        Call FIBU_Global.Waehrung_Standard_DM_EUR(cboWaehrungEB)
    End Sub
#End Region


    Public Sub Hilfe_Assistent()
        Dim LForm As New AssistentAllgemein
        LForm.ModulName = "Assistent für 'Buchung ändern'"
        LForm.ModulVerwendung = "'Buchung ändern' verwenden"
        LForm.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Buchung ändern'"
        LForm.Info = "Sie können eine einzelne Buchung nur stornieren. Eine Änderung ist nicht möglich. Dies verbietet das HGB."
        LForm.OfflineHilfe = "OFFLINE_HILFE_Journal"

        LForm.Show()
        LForm.BringToFront()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Journal")
    End Sub

    Private Sub Aendern()
        Dim LBoo_Erfolg As Boolean = False

        Dim LStr_Art As String = ""

        If IsNumeric(TxtBetrag.Text) = False Then
            Call HelperModul.Agenten_Speak("Falscher Betrag", "Das ist ein ungültiger Betrag. Bitte korrigieren.", True, True, AgentenSpeakIcons.INFORMATION)
            Exit Sub
        End If

        If cboWaehrungEB.Text.Trim = "" Then
            Call HelperModul.Agenten_Speak("Währung fehlt", "Die Währung fehlt. Bitte korrigieren.", True, True, AgentenSpeakIcons.INFORMATION)
            Exit Sub
        End If


        ' Splitting entries go to the splitting path, all others to the single-entry path.
        If Mjournal.Splitting = False Then
            Call Aendern_Einzelbuchung(LBoo_Erfolg, LStr_Art)
        Else
            Call Aendern_Doppelbuchung(LBoo_Erfolg, LStr_Art)
        End If
    End Sub


    ''' <summary>
    ''' Saves the edits of a splitting entry. Unlike the single-entry path, it does not write the
    ''' address key or the tax fields.
    ''' </summary>
    Private Sub Aendern_Doppelbuchung(ByRef LBoo_Erfolg As Boolean, ByRef LStr_Art As String)
        ''Jahresabschluss = 0 -> OK
        ''                  = 1 -> Jahresabschluss erledigt
        ''                  = 2 -> Nachtrag
        If GInt_AbSchluss = 0 Or GInt_AbSchluss = 2 Then

            Label1.Text = Mjournal.SOLLNR.ToString()
            Label2.Text = Mjournal.HABENNR.ToString()
            ' With neither account number there are no statement rows to update, so the form
            ' closes.
            If Mjournal.SOLLNR = 0 And Mjournal.HABENNR = 0 Then
                MsgBox("Hier ist eine Änderung nicht möglich !", vbInformation, "Fehler !")
                Me.Close()
                Exit Sub
            End If

            Try
                'msgbox abfrage
                Dim LInt_Zurueck As Int32

                LInt_Zurueck = MsgBox("Wollen Sie die Änderungen durchführen ?", vbYesNo, "Buchungen ändern")
                If LInt_Zurueck = vbYes Then
                    'Auslesen
                    LBoo_Erfolg = False
                    ' The entry is read again so that fields not shown on the form come from the
                    ' database, not from the state loaded when the form opened.
                    LBoo_Erfolg = Mjournal.Read(MInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    If LBoo_Erfolg Then
                        Mjournal.Beleg = TxtBeleg.Text

                        ' If the amount is not numeric, only a message is shown. The stored amount
                        ' stays, and the other fields are still saved.
                        If IsNumeric(TxtBetrag.Text) = False Then
                            Call HelperModul.Agenten_Speak("Falscher Betrag", "Ds ist ein ungültiger Betrag. Bitte korrigieren.", True, True, AgentenSpeakIcons.INFORMATION)
                        ElseIf Mjournal.Splitting = False Then
                            Mjournal.BetragEinzelbuchung = Convert.ToDouble(TxtBetrag.Text)
                            Mjournal.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                            Mjournal.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                        End If
                        ' CDate throws on a date it cannot parse. The outer Catch then reports it,
                        ' and nothing has been written yet.
                        Mjournal.Datum = CDate(TxtDatum.Text)

                        Mjournal.Waehrung = cboWaehrungEB.Text

                        Mjournal.Text1 = TxtText1.Text
                        Mjournal.Text2 = TxtText2.Text
                        Mjournal.Text3 = TxtText3.Text

                        Mjournal.Text4 = TxtText4.Text
                        Mjournal.Text5 = TxtText5.Text
                        Mjournal.Text6 = TxtText6.Text

                        ' For type 4, no branch matches. LStr_Art stays empty, and both statements
                        ' receive that empty type.
                        If MInt_Buchungsart = 0 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(0, 0).Code
                        ElseIf MInt_Buchungsart = 1 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(1, 0).Code
                        ElseIf MInt_Buchungsart = 2 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(2, 0).Code
                        ElseIf MInt_Buchungsart = 3 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(3, 0).Code
                        End If

                        If MBoo_SUPERVISOR = True Then
                            Mjournal.SollKontoEinzelbuchung_Erstellung = TxtKontoSoll_Erstellung.Text
                            Mjournal.HabenKontoEinzelbuchung_Erstellung = TxtKontoHaben_Erstellung.Text
                            Mjournal.SollKontoEinzelbuchung_Ausgleich = TxtKontoSoll_Ausgleich.Text
                            Mjournal.HabenKontoEinzelbuchung_Ausgleich = TxtKontoHaben_Ausgleich.Text
                        End If

                        LBoo_Erfolg = False
                        ' The journal is written first. The account statements are only touched if
                        ' that write succeeded. A failed statement update is reported but does not
                        ' undo the journal change.
                        LBoo_Erfolg = Mjournal.Change(MInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        If LBoo_Erfolg Then

                            'Eintrag in den Kontoauszug
                            Dim LTMP_Kontoauszug As FIMANKontoauszug
                            LTMP_Kontoauszug = New FIMANKontoauszug

                            ' On the Soll statement row, the amount sits on the Soll side, the
                            ' Haben single amount is 0, and the counter account is the Haben
                            ' account. The Haben row below mirrors this.
                            LBoo_Erfolg = LTMP_Kontoauszug.Read(Mjournal.SOLLNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                            If LBoo_Erfolg Then
                                ' JournalID is only filled when it is still 0, so an existing link
                                ' to a journal entry is kept.
                                If LTMP_Kontoauszug.JournalID = 0 Then
                                    LTMP_Kontoauszug.JournalID = Mjournal.ID
                                End If
                                LTMP_Kontoauszug.Beleg = Mjournal.Beleg
                                LTMP_Kontoauszug.Datum = Mjournal.Datum
                                LTMP_Kontoauszug.Text1 = Mjournal.Text1
                                LTMP_Kontoauszug.Text2 = Mjournal.Text2
                                LTMP_Kontoauszug.Text3 = Mjournal.Text3

                                LTMP_Kontoauszug.Text4 = Mjournal.Text4
                                LTMP_Kontoauszug.Text5 = Mjournal.Text5
                                LTMP_Kontoauszug.Text6 = Mjournal.Text6

                                LTMP_Kontoauszug.Art = LStr_Art

                                LTMP_Kontoauszug.Waehrung = Mjournal.Waehrung

                                LTMP_Kontoauszug.Gegenkonto = Mjournal.HabenKontoEinzelbuchung_Erstellung
                                LTMP_Kontoauszug.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragSEinzelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragHEinzelbuchung = 0
                                LBoo_Erfolg = LTMP_Kontoauszug.Change(Mjournal.SOLLNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                If LBoo_Erfolg = False Then
                                    Call Fehler.Anzeige("Buchungsänderung", "qeiAendern", "Das Soll-Konto konnte nicht angepasst werden.", True, False, False)
                                End If
                            End If

                            Dim LTMP_Kontoauszug_H As FIMANKontoauszug
                            LTMP_Kontoauszug_H = New FIMANKontoauszug

                            LBoo_Erfolg = LTMP_Kontoauszug_H.Read(Mjournal.HABENNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                            If LBoo_Erfolg Then
                                If LTMP_Kontoauszug_H.JournalID = 0 Then
                                    LTMP_Kontoauszug_H.JournalID = Mjournal.ID
                                End If

                                LTMP_Kontoauszug_H.Gegenkonto = Mjournal.SollKontoEinzelbuchung_Erstellung
                                LTMP_Kontoauszug_H.BetragSEinzelbuchung = 0
                                LTMP_Kontoauszug_H.BetragHEinzelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.Beleg = Mjournal.Beleg
                                LTMP_Kontoauszug_H.Datum = Mjournal.Datum
                                LTMP_Kontoauszug_H.Text1 = Mjournal.Text1
                                LTMP_Kontoauszug_H.Text2 = Mjournal.Text2
                                LTMP_Kontoauszug_H.Text3 = Mjournal.Text3

                                LTMP_Kontoauszug_H.Text4 = Mjournal.Text4
                                LTMP_Kontoauszug_H.Text5 = Mjournal.Text5
                                LTMP_Kontoauszug_H.Text6 = Mjournal.Text6

                                LTMP_Kontoauszug_H.Art = LStr_Art

                                LTMP_Kontoauszug_H.Waehrung = Mjournal.Waehrung

                                LBoo_Erfolg = LTMP_Kontoauszug_H.Change(Mjournal.HABENNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                If LBoo_Erfolg = False Then
                                    Call Fehler.Anzeige("Buchungsänderung", "qeiAendern", "Das Haben-Konto konnte nicht angepasst werden.", True, False, False)
                                End If
                            End If

                            ' Every successful journal change is counted as a change against the
                            ' HGB, stamped with today's date and saved for the booking year. This
                            ' happens even if a statement update failed.
                            GInt_Journal_Änderungen_gegenüber_HGB = GInt_Journal_Änderungen_gegenüber_HGB + 1
                            GStr_Datum_HGB_Verstoss = Format(Now(), "dd.MM.yyyy")

                            Call FIBU_Modul.BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)
                        Else
                            Call Fehler.Anzeige("Buchung ändern", "qeiAendern", "Das Journal konnte nicht geändert werden.", True, False, False)
                        End If
                    End If
                    ' The form closes after a Yes answer whether or not reading or saving
                    ' succeeded.
                    Me.Close()
                    Hauptmenue_MDIForm.Focus()
                End If
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "qeiAendern", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Es wurde bereits ein Jahresabschluß durchgeführt; deswegen sind keine Änderungen mehr möglich !", vbInformation, "Änderungen")
        End If
    End Sub

    ''' <summary>
    ''' Saves the edits of a single entry. It also writes the address key and the tax relevance.
    ''' </summary>
    Private Sub Aendern_Einzelbuchung(ByRef LBoo_Erfolg As Boolean, ByRef LStr_Art As String)
        ''Jahresabschluss = 0 -> OK
        ''                  = 1 -> Jahresabschluss erledigt
        ''                  = 2 -> Nachtrag
        If GInt_AbSchluss = 0 Or GInt_AbSchluss = 2 Then

            Label1.Text = Mjournal.SOLLNR.ToString()
            Label2.Text = Mjournal.HABENNR.ToString()
            If Mjournal.SOLLNR = 0 And Mjournal.HABENNR = 0 Then
                MsgBox("Hier ist eine Änderung nicht möglich !", vbInformation, "Fehler !")
                Me.Close()
                Exit Sub
            End If

            Try
                'msgbox abfrage
                Dim LInt_Zurueck As Int32

                LInt_Zurueck = MsgBox("Wollen Sie die Änderungen durchführen ?", vbYesNo, "Buchungen ändern")
                If LInt_Zurueck = vbYes Then
                    'Auslesen
                    LBoo_Erfolg = False
                    ' The entry is read again so that fields not shown on the form come from the
                    ' database.
                    LBoo_Erfolg = Mjournal.Read(MInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    If LBoo_Erfolg Then
                        Mjournal.Beleg = TxtBeleg.Text
                        Mjournal.Datum = CDate(TxtDatum.Text)

                        If Mjournal.Splitting = False Then

                            If IsNumeric(TxtBetrag.Text) = False Then
                                Call HelperModul.Agenten_Speak("Falscher Betrag", "Ds ist ein ungültiger Betrag. Bitte korrigieren.", True, True, AgentenSpeakIcons.INFORMATION)
                            Else
                                Mjournal.BetragEinzelbuchung = Convert.ToDouble(TxtBetrag.Text)
                                Mjournal.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                Mjournal.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                            End If


                        End If

                        Mjournal.Waehrung = cboWaehrungEB.Text

                        Mjournal.Text1 = TxtText1.Text
                        Mjournal.Text2 = TxtText2.Text
                        Mjournal.Text3 = TxtText3.Text

                        Mjournal.Text4 = TxtText4.Text
                        Mjournal.Text5 = TxtText5.Text
                        Mjournal.Text6 = TxtText6.Text

                        ' The address key is resolved from the text box, which BtnAdresse_Click
                        ' may have filled.
                        Mjournal.Adresse_Schluessel = FIMANAdresse.Adresse_Schluessel_Name(TxtAdresseSchluessel)

                        If MInt_Buchungsart = 0 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(0, 0).Code
                        ElseIf MInt_Buchungsart = 1 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(1, 0).Code
                        ElseIf MInt_Buchungsart = 2 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(2, 0).Code
                        ElseIf MInt_Buchungsart = 3 Then
                            LStr_Art = FIBU_Global.GT_BuchungsArt(3, 0).Code
                        End If

                        If MBoo_SUPERVISOR = True Then
                            Mjournal.SollKontoEinzelbuchung_Erstellung = TxtKontoSoll_Erstellung.Text
                            Mjournal.HabenKontoEinzelbuchung_Erstellung = TxtKontoHaben_Erstellung.Text
                            Mjournal.SollKontoEinzelbuchung_Ausgleich = TxtKontoSoll_Ausgleich.Text
                            Mjournal.HabenKontoEinzelbuchung_Ausgleich = TxtKontoHaben_Ausgleich.Text
                        End If

                        Mjournal.Steuerrelevanz = ChkSteuerrelevanz.Checked

                        Mjournal.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text

                        LBoo_Erfolg = False
                        ' The journal is written first. A failed statement update afterwards does
                        ' not undo it.
                        LBoo_Erfolg = Mjournal.Change(MInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        If LBoo_Erfolg Then

                            'Eintrag in den Kontoauszug
                            Dim LTMP_Kontoauszug As FIMANKontoauszug
                            LTMP_Kontoauszug = New FIMANKontoauszug

                            LBoo_Erfolg = LTMP_Kontoauszug.Read(Mjournal.SOLLNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                            If LBoo_Erfolg Then
                                If LTMP_Kontoauszug.JournalID = 0 Then
                                    LTMP_Kontoauszug.JournalID = Mjournal.ID
                                End If
                                LTMP_Kontoauszug.Beleg = Mjournal.Beleg
                                LTMP_Kontoauszug.Datum = Mjournal.Datum
                                LTMP_Kontoauszug.Text1 = Mjournal.Text1
                                LTMP_Kontoauszug.Text2 = Mjournal.Text2
                                LTMP_Kontoauszug.Text3 = Mjournal.Text3

                                LTMP_Kontoauszug.Text4 = Mjournal.Text4
                                LTMP_Kontoauszug.Text5 = Mjournal.Text5
                                LTMP_Kontoauszug.Text6 = Mjournal.Text6

                                LTMP_Kontoauszug.Art = LStr_Art

                                LTMP_Kontoauszug.Waehrung = Mjournal.Waehrung

                                LTMP_Kontoauszug.Gegenkonto = Mjournal.HabenKontoEinzelbuchung_Erstellung
                                LTMP_Kontoauszug.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragSEinzelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug.BetragHEinzelbuchung = 0
                                LBoo_Erfolg = LTMP_Kontoauszug.Change(Mjournal.SOLLNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                If LBoo_Erfolg = False Then
                                    Call Fehler.Anzeige("Buchungsänderung", "qeiAendern", "Das Soll-Konto konnte nicht angepasst werden.", True, False, False)
                                End If
                            End If

                            Dim LTMP_Kontoauszug_H As FIMANKontoauszug
                            LTMP_Kontoauszug_H = New FIMANKontoauszug

                            LBoo_Erfolg = LTMP_Kontoauszug_H.Read(Mjournal.HABENNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                            If LBoo_Erfolg Then
                                If LTMP_Kontoauszug_H.JournalID = 0 Then
                                    LTMP_Kontoauszug_H.JournalID = Mjournal.ID
                                End If

                                LTMP_Kontoauszug_H.Gegenkonto = Mjournal.SollKontoEinzelbuchung_Erstellung
                                LTMP_Kontoauszug_H.BetragSEinzelbuchung = 0
                                LTMP_Kontoauszug_H.BetragHEinzelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.BetragSoll1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.BetragHaben1Doppelbuchung = Mjournal.BetragEinzelbuchung
                                LTMP_Kontoauszug_H.Beleg = Mjournal.Beleg
                                LTMP_Kontoauszug_H.Datum = Mjournal.Datum
                                LTMP_Kontoauszug_H.Text1 = Mjournal.Text1
                                LTMP_Kontoauszug_H.Text2 = Mjournal.Text2
                                LTMP_Kontoauszug_H.Text3 = Mjournal.Text3

                                LTMP_Kontoauszug_H.Text4 = Mjournal.Text4
                                LTMP_Kontoauszug_H.Text5 = Mjournal.Text5
                                LTMP_Kontoauszug_H.Text6 = Mjournal.Text6

                                LTMP_Kontoauszug_H.Art = LStr_Art

                                LTMP_Kontoauszug_H.Waehrung = Mjournal.Waehrung

                                LBoo_Erfolg = LTMP_Kontoauszug_H.Change(Mjournal.HABENNR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                If LBoo_Erfolg = False Then
                                    Call Fehler.Anzeige("Buchungsänderung", "qeiAendern", "Das Haben-Konto konnte nicht angepasst werden.", True, False, False)
                                End If
                            End If

                            ' Every successful change is counted and dated as a change against the
                            ' HGB, even if a statement update failed.
                            GInt_Journal_Änderungen_gegenüber_HGB = GInt_Journal_Änderungen_gegenüber_HGB + 1
                            GStr_Datum_HGB_Verstoss = Format(Now(), "dd.MM.yyyy")

                            Call FIBU_Modul.BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)
                        Else
                            Call Fehler.Anzeige("Buchung ändern", "qeiAendern", "Das Journal konnte nicht geändert werden.", True, False, False)
                        End If
                    End If
                    ' The form closes after a Yes answer whether or not saving succeeded.
                    Me.Close()
                    Hauptmenue_MDIForm.Focus()
                End If
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "qeiAendern", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Es wurde bereits ein Jahresabschluß durchgeführt; deswegen sind keine Änderungen mehr möglich !", vbInformation, "Änderungen")
        End If
    End Sub


    Private Sub Modul_beenden()
        Close()
    End Sub


    ''' <summary>
    ''' Posts a reversing entry instead of editing the original. It uses the same closing gate: 0
    ''' and 2 allow it, 1 blocks it.
    ''' </summary>
    Private Sub Storno()
        'Jahresabschluss = 0 -> OK
        '                = 1 -> Jahresabschluss erledigt
        '                = 2 -> Nachtrag
        If GInt_AbSchluss = 0 Or GInt_AbSchluss = 2 Then

            Dim LInt_Zurueck As Int32

            LInt_Zurueck = MsgBox("Wollen Sie hierfür eine STORNO-Buchung erstellen ?", vbYesNo, "STORNO ?")
            If LInt_Zurueck = vbYes Then
                MStr_Beleg = Mjournal.Beleg
                ' The reversing entry keeps the date of the original entry. It goes through the
                ' shared GStr_Datum in the current culture's date format.
                FIBU_Modul.GStr_Datum = CStr(Mjournal.Datum)
                ' The reversing entry swaps the sides. The original Haben account becomes the new
                ' Soll account and the original Soll account becomes the new Haben account, so the
                ' two entries cancel out.
                Dim StrSoll As String = Mjournal.HabenKontoEinzelbuchung_Erstellung
                Dim StrHaben As String = Mjournal.SollKontoEinzelbuchung_Erstellung

                ' The Ausgleich accounts are swapped the same way, so they stay paired with the
                ' creation accounts they belong to.
                Dim StrArtSoll As String = Mjournal.HabenKontoEinzelbuchung_Ausgleich
                Dim StrArtHaben As String = Mjournal.SollKontoEinzelbuchung_Ausgleich

                MDou_Betrag = Mjournal.BetragEinzelbuchung

                MStr_BuchungsText1 = Mjournal.Text1
                MStr_BuchungsText2 = Mjournal.Text2
                ' The third text is replaced by the "(STORNO)" marker. The original Text3 is not
                ' carried into the reversing entry.
                MStr_BuchungsText3 = "(STORNO)"

                ' The address key is taken from the text box, so an address picked on this screen
                ' goes into the reversing entry.
                Dim LInt_AdresseSchluessel As Integer = FIMANAdresse.Adresse_Schluessel_Name(TxtAdresseSchluessel)

                ' The account is padded with spaces and cut to 15 characters, so Kontopruefen
                ' always sees a fixed-width key. For example, "4400" becomes "4400" followed by 11
                ' spaces. The width matches LInt_Satzlaenge below.
                Dim SollKonto As String = HelperModul.LeftS(StrSoll & "                                                         ", 15)
                ' MInt_Ok counts the accounts found. Only 2 means both exist. A count of 0 or 1
                ' goes to the message in the Else branch.
                MInt_Ok = 0
                If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, SollKonto) = False Then
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler !")
                Else
                    ' Kontopruefen leaves the row and class of the account it found in
                    ' GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse. They must be copied
                    ' here, before the second check overwrites them. Set 1 belongs to the Soll
                    ' account and set 2 to the Haben account, and both go to BUCHEN in that order.
                    FIBU_Modul.GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                    MInt_Ok = 1
                End If

                Dim HabenKonto As String = HelperModul.LeftS(StrHaben & "                                                         ", 15)
                If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, HabenKonto) = False Then
                    MsgBox("Dieses Konto gibt es nicht !", vbCritical, "Fehler !")
                Else
                    FIBU_Modul.GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse
                    MInt_Ok = MInt_Ok + 1
                End If

                If MInt_Ok = 2 Then
                    ' Only a positive amount is posted. For zero or a negative amount nothing is
                    ' booked and no message is shown, but the journal and the form are still
                    ' closed below.
                    If MDou_Betrag > 0.0 Then
                        ' The currency is taken from the combo box, not from the stored journal
                        ' entry.
                        Dim Waehrung As String = cboWaehrungEB.Text

                        'Journal-Zeile aufbauen
                        Dim LTMP_Journal As New FIMANJournal

                        ' The record length of 15 matches the padded account width above.
                        Dim LInt_Satzlaenge As Integer = 15
                        Dim LInt_Stelle As Integer = 0
                        LTMP_Journal = FIBU_Modul.JournalZeile(GStr_BuchungsJahr, 0, 0, MStr_Beleg, FIBU_Modul.GStr_Datum, StrSoll, StrHaben, StrArtSoll, StrArtHaben, MDou_Betrag, MStr_BuchungsText1, MStr_BuchungsText2, MStr_BuchungsText3, Mjournal.Splitting, Mjournal.Kontrolle, Mjournal.Index1, Mjournal.Index2, Mjournal.Index3, Mjournal.Index4, Mjournal.Buchart, Mjournal.Buchungsquelle, Mjournal.HabenKonto1Doppelbuchung, Mjournal.HabenKonto2Doppelbuchung, Mjournal.HabenKonto3Doppelbuchung, Mjournal.HabenKonto4Doppelbuchung, Mjournal.HabenKonto5Doppelbuchung, Mjournal.HabenKonto6Doppelbuchung, Mjournal.HabenKonto7Doppelbuchung, Mjournal.HabenKonto8Doppelbuchung, Mjournal.SollKonto1Doppelbuchung, Mjournal.SollKonto2Doppelbuchung, Mjournal.SollKonto3Doppelbuchung, Mjournal.SollKonto4Doppelbuchung, Mjournal.SollKonto5Doppelbuchung, Mjournal.SollKonto6Doppelbuchung, Mjournal.SollKonto7Doppelbuchung, Mjournal.SollKonto8Doppelbuchung, Mjournal.BetragHaben1Doppelbuchung, Mjournal.BetragHaben2Doppelbuchung, Mjournal.BetragHaben3Doppelbuchung, Mjournal.BetragHaben4Doppelbuchung, Mjournal.BetragHaben5Doppelbuchung, Mjournal.BetragHaben6Doppelbuchung, Mjournal.BetragHaben7Doppelbuchung, Mjournal.BetragHaben8Doppelbuchung, Mjournal.BetragSoll1Doppelbuchung, Mjournal.BetragSoll2Doppelbuchung, Mjournal.BetragSoll3Doppelbuchung, Mjournal.BetragSoll4Doppelbuchung, Mjournal.BetragSoll5Doppelbuchung, Mjournal.BetragSoll6Doppelbuchung, Mjournal.BetragSoll7Doppelbuchung, Mjournal.BetragSoll8Doppelbuchung, Mjournal, Waehrung, LInt_AdresseSchluessel, Mjournal.Steuerrelevanz, Mjournal.SteuerrelevanzKategorie)
                        ' The type passed here is FIBU_Modul.T_Buch.ART, which Buchung_anzeigen
                        ' took from the account statement. The radio buttons are not used for it.
                        Call FIBU_Modul.BUCHEN(GStr_BuchungsJahr, 1, FIBU_Modul.T_Buch.ART, LInt_Stelle, LInt_Satzlaenge, False, LTMP_Journal.Splitting, FIBU_Modul.GInt_BuchenKoordinaten_oy1, FIBU_Modul.GInt_BuchenKoordinaten_ox1, FIBU_Modul.GInt_BuchenKoordinaten_oy2, FIBU_Modul.GInt_BuchenKoordinaten_ox2, MDou_Betrag, LTMP_Journal)
                    End If
                Else
                    Call HelperModul.Agenten_Speak("Buchung stornieren", _
                                                  "Eines der Konten existiert nicht. Daher ist keine Buchung möglich.", _
                                                   True, True, AgentenSpeakIcons.INFORMATION)

                End If
                ' The journal is closed and the form closes whichever branch ran, including when
                ' an account was missing.
                Call FIBU_Modul.Journal_schliessen()
                Me.Close()
            End If
        Else
            MsgBox("Es wurde bereits ein Jahresabschluß durchgeführt; deswegen sind keine Änderungen mehr möglich !", vbInformation, "Änderungen")
        End If
    End Sub


    Private Sub rdbBuchungsart1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBuchungsart1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Click is used because setting Checked from code does not raise Click, so Art_anzeigen cannot
    ''' trigger this handler again.
    ''' </summary>
    Private Sub rdbBuchungsart1_Click(sender As Object, e As EventArgs) Handles rdbBuchungsart1.Click
        MInt_Buchungsart = 0
        Call Art_anzeigen()
    End Sub

    Private Sub rdbBuchungsart2_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBuchungsart2.CheckedChanged

    End Sub

    Private Sub rdbBuchungsart2_Click(sender As Object, e As EventArgs) Handles rdbBuchungsart2.Click
        MInt_Buchungsart = 1
        Call Art_anzeigen()
    End Sub

    Private Sub rdbBuchungsart3_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBuchungsart3.CheckedChanged

    End Sub

    Private Sub rdbBuchungsart3_Click(sender As Object, e As EventArgs) Handles rdbBuchungsart3.Click
        MInt_Buchungsart = 2
        Call Art_anzeigen()
    End Sub

    Private Sub rdbBuchungsart4_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBuchungsart4.CheckedChanged

    End Sub

    Private Sub rdbBuchungsart4_Click(sender As Object, e As EventArgs) Handles rdbBuchungsart4.Click
        MInt_Buchungsart = 3
        Call Art_anzeigen()
    End Sub

    Public Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub rdbBuchungsart5_Click(sender As Object, e As EventArgs) Handles rdbBuchungsart5.Click
        MInt_Buchungsart = 4
        Call Art_anzeigen()
    End Sub


    ''' <summary>
    ''' Checks the radio button that matches MInt_Buchungsart. Type 4 disables BtnAendern. A value
    ''' outside 0 to 4 changes nothing.
    ''' </summary>
    Public Sub Art_anzeigen()

        Select Case MInt_Buchungsart
            Case 0
                rdbBuchungsart1.Checked = True
                BtnAendern.Enabled = True
            Case 1
                rdbBuchungsart2.Checked = True
                BtnAendern.Enabled = True
            Case 2
                rdbBuchungsart3.Checked = True
                BtnAendern.Enabled = True
            Case 3
                rdbBuchungsart4.Checked = True
                BtnAendern.Enabled = True
            Case 4
                rdbBuchungsart5.Checked = True
                BtnAendern.Enabled = False
        End Select

    End Sub


    Private Sub Aendern_Buchung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'Koordinaten speichern
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("BuchungAendern", Me)
    End Sub

    Private Sub BtnAdresse_Click(sender As Object, e As EventArgs) Handles BtnAdresse.Click
        Try
            'Adresse mit Draveno auslesen

            FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)

            Dim LStr_SchluesselAdresse As String
            Dim LStr_AdresseNr As String

            ' The picked address is passed back through the INI section "Draveno_Zwischenspeicher".
            ' The key goes to the text and the number to Tag.
            LStr_SchluesselAdresse = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            LStr_AdresseNr = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)

            TxtAdresseSchluessel.Text = LStr_SchluesselAdresse
            TxtAdresseSchluessel.Tag = LStr_AdresseNr
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aendern_Buchung:BtnAdresse_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Call Modul_beenden()
    End Sub

    Private Sub BtnAendern_Click(sender As Object, e As EventArgs) Handles BtnAendern.Click
        Call Aendern()
    End Sub

    Private Sub BtnStorno_Click(sender As Object, e As EventArgs) Handles BtnStorno.Click
        Call Storno()
    End Sub

    ''' <summary>
    ''' A change is only allowed while a currency is entered, and, as at load, for an entry with both
    ''' account numbers and a known booking type.
    ''' </summary>
    Private Sub cboWaehrungEB_TextChanged(sender As Object, e As EventArgs) Handles cboWaehrungEB.TextChanged
        If cboWaehrungEB.Text.Trim = "" Then
            BtnAendern.Enabled = False
        ElseIf Mjournal.SOLLNR > 0 And Mjournal.HABENNR > 0 And MInt_Buchungsart <> 4 Then
            BtnAendern.Enabled = True
        End If
    End Sub

    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        Call HelperModul.SteuerrelevanzAktivieren(Me.ChkSteuerrelevanz, Me.CboSteuerrelevanzKategorie)
    End Sub

    Private Sub RpHilfe_Click(sender As Object, e As EventArgs) Handles RpHilfe.Click
        Call Hilfe_Assistent()
    End Sub
End Class
