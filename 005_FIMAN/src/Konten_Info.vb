' Shows and edits one chart-of-accounts entry, addressed by the KontenZeile and KontenKlasse
' properties, for a chosen booking year. Load fills the year combo and calls Info_darstellen.
' Info_darstellen reads the account record and the shared FIMANKontenplan.KontoDB table, then
' fills the structure lists, sums, sub-account and tax combos, bank fields and document button.
' Ribbon clicks call Panels_Ausblenden and then show one panel. Saving through aendern copies the
' controls back into KontoDB(KontenZeile, KontenKlasse), writes that entry for the year in cboJahr
' and refreshes the chart view. Both properties must be set before the form loads, because Load
' already reads them.
Imports FIMANFassade

Public Class Konten_Info

    ''' <summary>
    ''' Class and row index of the shown account. Together they address the two-dimensional KontoDB
    ''' table, whose class index runs 0 to 9 in the scan below.
    ''' </summary>
    Private mKontenKlasse As Integer
    Private mKontenZeile As Integer

    ''' <summary>
    ''' INFO text of the assigned structure entry. Info_darstellen fills it only to show it in
    ''' TxtGliederungstext.
    ''' </summary>
    Private MStr_glied As String
    ''' <summary>
    ''' Shared counter with two uses. Info_darstellen counts listed occupied accounts with it, and
    ''' the structure list handlers store the selected list index in it.
    ''' </summary>
    Private MInt_Index As Integer
    ''' <summary>
    ''' Row loop variable for the 0 to 330 account scan in Info_darstellen.
    ''' </summary>
    Private MInt_I3 As Integer
    ''' <summary>
    ''' True only while Jahre_auflisten is filling a combo. It is set back to False after the Try
    ''' block, so an exception does not leave it set.
    ''' </summary>
    Private MBoo_JahreAuflisten As Boolean = False

    ''' <summary>
    ''' Database ID of the loaded account, set in Info_darstellen. Until then it is 0; the document
    ''' buttons pass it as the account reference.
    ''' </summary>
    Private MLon_KontoID As Integer = 0


    Public Property KontenKlasse() As Integer
        Get
            Return mKontenKlasse
        End Get
        Set(ByVal value As Integer)
            mKontenKlasse = value
        End Set
    End Property

    Public Property KontenZeile() As Integer
        Get
            Return mKontenZeile
        End Get
        Set(ByVal value As Integer)
            mKontenZeile = value
        End Set
    End Property


    ''' <summary>
    ''' Stores size and position under the key "KontenInfo", the same key Load uses to restore them.
    ''' </summary>
    Private Sub Konten_Info_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        FIMANKoordinaten.Fenster_Koordinaten_speichern("KontenInfo", Me)

    End Sub

    ''' <summary>
    ''' Applies opacity, colours and control styling. The constructor calls it after
    ''' InitializeComponent, because it needs the controls to exist.
    ''' </summary>
    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        'Schrift- und Hintergrundfarben erstellen
        'Hintergrundfarbe anpassen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FibuForm)
        'Schriftfarbe anpassen
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.FibuForm)

        ' Both structure lists get the same styling, with the enum value 0 passed as the form
        ' name.
        FIMANFarben.ListBoxAnpassung(LbEinfacheGliederung, False, FormArt.FibuForm, BorderStyle.None, CType(0, FormName))
        FIMANFarben.ListBoxAnpassung(LbKomplexeGliederung, False, FormArt.FibuForm, BorderStyle.None, CType(0, FormName))

        FIMANFarben.ButtonAnpassung(BtnBankname, FormArt.FibuForm, True)
        FIMANFarben.ButtonAnpassung(BtnHBCIKontakt, FormArt.FibuForm, True)
        FIMANFarben.ButtonAnpassung(btnAdresse, FormArt.FibuForm, True)

        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)

        FIMANFarben.ButtonAnpassung(Me.BtnDokumentHinzufuegen, FormArt.FibuForm, True)
        FIMANFarben.ButtonAnpassung(Me.BtnDokumentAnsehen, FormArt.FibuForm, True)

    End Sub


    ''' <summary>
    ''' Order of steps: hide all panels, then fill the years. Selecting a year fires
    ''' cboJahr_SelectedIndexChanged and with it Info_darstellen. Then the structure panel is shown
    ''' and Info_darstellen runs again for the global booking year.
    ''' </summary>
    Private Sub Konten_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Info_Zeile("INFO", "Die Konten-Infos wurden aufgerufen", "", False)

        ' Limits remarks typed here to 3000 characters; aendern stores the text unchanged.
        TxtBemerkungen.MaxLength = 3000

        Panels_Ausblenden()
        Jahre_auflisten(Me.cboJahr)
        panBilanzgliederung.Visible = True


        Info_darstellen(FIMANParameter.GStr_BuchungsJahr) 'info anzeigen

        ' The Try lets a failure to restore the window position show an error without stopping the
        ' rest of Load.
        Try
            'Form-Grösse/-Position laden
            FIMANKoordinaten.Fenster_Koordinaten_laden("KontenInfo", Me, Me.Width, Me.Height)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_KontenInfo", ex, ex.Message, True, True, False)
        End Try

        'init
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Konteninfo")

        OKOFF()

    End Sub

    ''' <summary>
    ''' Buchungsjahre_suchen returns the number of years and fills GStr_Jahre from index 1. Each
    ''' year is added, and the position of the global booking year is remembered as a 1-based count.
    ''' If nothing is found, only the global booking year is offered.
    ''' </summary>
    Public Sub Jahre_auflisten(CboBox As ComboBox)

        MBoo_JahreAuflisten = True

        Dim LInt_Auswahl As Integer

        Try

            'Jahre einlesen 
            Dim LInt_Jahre As Integer = Buchungsjahre_suchen(FIMANDatenbank.GSQLServer)
            Dim LInt_Index As Integer

            ' Zero or a negative count means no years were read, so the Else branch adds only the
            ' current booking year.
            If LInt_Jahre > 0 Then
                'eingelesene Jahre

                'Combo leeren
                CboBox.Items.Clear()

                ' LInt_Index counts the added items from 1. For years A, B, C with current year B,
                ' LInt_Auswahl becomes 2 and SelectedIndex becomes 1. If no year matches,
                ' LInt_Auswahl stays 0 and SelectedIndex becomes -1, which leaves no selection.
                LInt_Index = 0
                'auflisten
                For Z As Integer = 1 To LInt_Jahre

                    ' Trim is applied both when adding and when comparing, so padded year strings
                    ' still match the booking year.
                    CboBox.Items.Add(Trim(GStr_Jahre(Z)))
                    LInt_Index = LInt_Index + 1

                    If Trim(GStr_Jahre(Z)) = FIMANParameter.GStr_BuchungsJahr Then
                        'aktuelles Buchungsjahr suchen
                        LInt_Auswahl = LInt_Index
                    End If

                Next

                ' aktuelles Buchungsjahr anzeigen
                CboBox.SelectedIndex = (LInt_Auswahl - 1)

            Else

                'nichts eingelesen, also das aktuelle Buchungsjahr nehmen
                CboBox.Items.Clear()

                ' Buchungsjahr eintragen
                CboBox.Items.Add(FIMANParameter.GStr_BuchungsJahr)
                ' Setting index 0 also fires cboJahr_SelectedIndexChanged, so Info_darstellen runs
                ' for this single year.
                CboBox.SelectedIndex = 0

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenInfo:Jahre_auflisten", ex, ex.Message, True, True, False)
        End Try

        MBoo_JahreAuflisten = False

    End Sub

    ''' <summary>
    ''' Rebuilds every part of the form from the database for LStr_Buchungsjahr. The inner Try
    ''' covers sums, sub-accounts, tax and address, so a failure there still lets the bank, document
    ''' and structure-text fields below be filled.
    ''' </summary>
    Private Function Info_darstellen(ByVal LStr_Buchungsjahr As String) As String

        Dim text As String = ""    'gesamter Text
        Dim LKlasse As FIMANKontenplan
        Dim Index As Integer
        Dim LInt_Erloes As Integer
        Dim LInt_Unterkonto As Integer
        ' auslesen und Darstellen der Infos 

        Try

            ' If the record cannot be read, LKlasse is Nothing. The lists below are still
            ' refilled, but the first LKlasse access throws, and the outer Catch reports it.
            LKlasse = KontenDaten_Einlesen(Me.mKontenZeile, Me.mKontenKlasse, LStr_Buchungsjahr)
            'Titel auf der Form - vll. hilfreich, um zu sehen von welchem Konto wir genau reden
            Me.Text = "Konten-Info " & LStr_Buchungsjahr

            'möglichst alle Konten-Arten laden und listen
            Me.LbEinfacheGliederung.Items.Clear()
            ' Both lists are cleared and rebuilt on every year change, so no entries from an
            ' earlier year stay behind.
            Me.LbKomplexeGliederung.Items.Clear()

            ' The upper bound is inclusive, so the list gets GInt_T_KoAnz(0)+1 entries and each
            ' list index equals its table index. This is what lets Kontenart_Gliederung_einfach be
            ' used directly as SelectedIndex.
            For Index = 0 To (FIMANKontenplan.GInt_T_KoAnz(0))

                ' Entries marked KOMMENTAR = 1 are indented by three spaces to set them apart in
                ' the list.
                If FIMANKontenplan.T_BilanzGliederung_Art(Index, 0).KOMMENTAR = 1 Then
                    text = Space(3)
                Else
                    text = ""
                End If

                text = text & FIMANKontenplan.T_BilanzGliederung_Art(Index, 0).TEXT
                Me.LbEinfacheGliederung.Items.Add(text)
            Next Index

            For Index = 0 To (FIMANKontenplan.GInt_T_KoAnz(1))

                If FIMANKontenplan.T_BilanzGliederung_Art(Index, 1).KOMMENTAR = 1 Then
                    text = Space(3)
                Else
                    text = ""
                End If

                text = text & FIMANKontenplan.T_BilanzGliederung_Art(Index, 1).TEXT
                Me.LbKomplexeGliederung.Items.Add(text)
            Next Index

            ' The index is only applied when it lies within the table. Selecting fires the list
            ' handler, which writes the index back into KontoDB, sets the structure text and shows
            ' or hides the Erlös combo.
            If (LKlasse.Kontenart_Gliederung_einfach <= FIMANKontenplan.GInt_T_KoAnz(0)) Then
                Me.LbEinfacheGliederung.SelectedIndex = LKlasse.Kontenart_Gliederung_einfach
            End If
            If LKlasse.Kontenart_Gliederung_komplex <= FIMANKontenplan.GInt_T_KoAnz(1) Then
                Me.LbKomplexeGliederung.SelectedIndex = LKlasse.Kontenart_Gliederung_komplex
            End If

            'Sonstiges
            LblKontonummer.Text = LKlasse.Nummer
            TxtKurzzeichen.Text = LKlasse.Kurzzeichen
            TxtText1.Text = LKlasse.Namen1.TrimEnd()
            TxtText2.Text = LKlasse.Namen2.TrimEnd()
            TxtText3.Text = LKlasse.Namen3.TrimEnd()
            TxtBemerkungen.Text = LKlasse.Bemerkungen.TrimEnd()
            ' Any non-zero occupied flag is shown as "1". aendern turns the label back into 0 or
            ' 1.
            If LKlasse.Konto_belegt = 0 Then
                LblKontoBelegt.Text = "0"
            Else
                LblKontoBelegt.Text = "1"
            End If

            TxtAdresse.Text = LKlasse.ad_ID.ToString().TrimEnd()
            LblKontenklasse.Text = LKlasse.Klasse.ToString()
            ' Writes the account's creation date, formatted as dd.MM.yyyy, to the info line.
            Info_Zeile(Format(LKlasse.Anlegen, "dd.MM.yyyy"), "", "", False)
            LblKontenklasse.Text = mKontenKlasse.ToString()
            LblAngelegt.Text = Format(LKlasse.Anlegen, "dd.MM.yyyy")


            'Einstellungen für Umsatzsteuer
            CkUmsatzsteuerabzug.Checked = LKlasse.Steuerkennung

            'Konteninfos - Umsatz, Kontostand usw.
            Try

                'Summentabelle für das FIBU-Konto durchsuchen und passende Daten einsetzen
                If SaldenListe_Summen_ermitteln(LStr_Buchungsjahr, Me.mKontenZeile, Me.mKontenKlasse) = True Then

                    'Die Werte für das Konto sind in der Summentabelle vorhanden
                    LblKontostandSoll.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL, ZAHLFORMAT_ART.OHNEVZ, True, False, 2)
                    ' Only runs when SaldenListe_Summen_ermitteln returned True. It has then
                    ' filled T_SaldenListe_Saldo and GInt_Buchungen_im_Konto for this account and
                    ' year.
                    LblKontostandHaben.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.OHNEVZ, True, False, 2)

                    LblBisherigeBuchungen.Text = GInt_Buchungen_im_Konto.ToString()

                    ' Only one balance label is written. For Soll 500 and Haben 200, LblSaldoSoll
                    ' shows 300. When the two sums are equal, LblSaldoHaben shows 0.
                    If T_SaldenListe_Saldo.SUMME_SOLL > T_SaldenListe_Saldo.SUMME_HABEN Then
                        'SOLL-Saldo
                        LblSaldoSoll.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.OHNEVZ, False, False, 2)
                    Else
                        'Haben-Saldo
                        LblSaldoHaben.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_HABEN - T_SaldenListe_Saldo.SUMME_SOLL, ZAHLFORMAT_ART.OHNEVZ, False, False, 2)
                    End If

                End If

                '------------------------------------------------------------------------


                MInt_Index = 0

                ' Both combos get "- kein" at index 0. Every later item then sits at the index
                ' given by the count of occupied accounts found so far, and aendern treats index 0
                ' as no assignment.
                Me.cboUnterkonto.Items.Clear()
                Me.cboErloesberichtigung.Items.Clear()
                Me.cboUnterkonto.Items.Add("- kein")
                Me.cboErloesberichtigung.Items.Add("- kein")
                ' Reloads the whole chart of accounts for the year into the shared KontoDB array.
                ' Adresse_listen and the selection handlers read it, so it must be loaded before
                ' them.
                FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, LStr_Buchungsjahr, "", FIMANDatenbank.GSQLServer)

                If Not IsNothing(FIMANKontenplan.KontoDB) Then

                    ' Progress runs from 0 to 100 over the ten classes: class 0 gives 0, class 4
                    ' gives CInt(44.4) = 44 and class 9 gives 100.
                    For Klasse As Integer = 0 To 9
                        FortschrittsAnzeige(0 + CInt(100 * Klasse / 9))
                        For MInt_I3 = 0 To 330

                            ' An empty slot in the table is logged as a warning with its row and
                            ' class, one line per slot.
                            If Not IsNothing(FIMANKontenplan.KontoDB(MInt_I3, Klasse)) Then

                                ' Only occupied accounts are listed. MInt_Index grows with each
                                ' one, so the third occupied account found becomes item 3, after
                                ' "- kein".
                                If FIMANKontenplan.KontoDB(MInt_I3, Klasse).Konto_belegt = 1 Then

                                    MInt_Index = MInt_Index + 1

                                    Me.cboUnterkonto.Items.Add(FIBU_Modul.Kontoanzeige(MInt_I3, Klasse))
                                    Me.cboErloesberichtigung.Items.Add(FIBU_Modul.Kontoanzeige(MInt_I3, Klasse))

                                    ' The stored Erlös and sub-account numbers of the shown
                                    ' account are compared with each listed number. If nothing
                                    ' matches, the local index stays 0, which selects "- kein".
                                    If FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Erloesberichtigung = FIMANKontenplan.KontoDB(MInt_I3, Klasse).Nummer Then
                                        LInt_Erloes = MInt_Index
                                    End If

                                    If FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Unterkonto = FIMANKontenplan.KontoDB(MInt_I3, Klasse).Nummer Then
                                        LInt_Unterkonto = MInt_Index
                                    End If

                                End If
                            Else
                                'Konto nicht gefunden....
                                Info_Zeile("Warning", "Das Konto (Zeile:" & MInt_I3.ToString() & " / Klasse:" & Klasse.ToString() & " ) kann nicht gelesen werden.", "", False)
                            End If

                        Next MInt_I3
                    Next Klasse

                Else
                    'Kein Satz vorhanden 
                End If

                ' Setting the sub-account index fires Combo2_SelectedIndexChanged, which shows the
                ' chosen account's name in konto1.
                Me.cboErloesberichtigung.SelectedIndex = LInt_Erloes
                Me.cboUnterkonto.SelectedIndex = LInt_Unterkonto

                'Umsatzsteuer

                If GBoo_UST_Jahresmeldung_Text_eingelesen = False Then
                    ' The tax form label tables are read once and reused, guarded by the global
                    ' flags.
                    Umsatz_Steuer_Beschriftung()
                End If

                If GBoo_UST_Voranmeldung_Text_eingelesen = False Then
                    UmsatzSteuerVoranmeldung_Beschriftung()
                End If

                ' The annual return combo gets "- keine Zuordnung" at index 0 and then entries 1
                ' to 49. Combo index and table index stay equal, and the stored Kennung can be
                ' assigned directly.
                CbUmsatzsteuer.Items.Clear()

                'erst mal die Combox mit den Werten füllen-----------------
                CbUmsatzsteuer.Items.Add("- keine Zuordnung")

                ' Each item is the number right-aligned in 3 characters, a space, the text padded
                ' or cut to 60 characters, then the two numbers at 4 characters each, joined by
                ' "|". Index 7, for example, starts with "  7 ".
                For Index = 1 To 49

                    CbUmsatzsteuer.Items.Add(Helper.RightS(Space(3) & Format(Index, "###"), 3) & " " & HelperModul.LeftS(T_UmsatzSteuer_Jahresmeldung(Index).TEXT & Space(60), 60) & "|" & HelperModul.LeftS(T_UmsatzSteuer_Jahresmeldung(Index).NUMMER1 & Space(4), 4) & "|" & HelperModul.LeftS(T_UmsatzSteuer_Jahresmeldung(Index).NUMMER2 & Space(4), 4))

                Next

                'UMSATZSTEUERKENNUNG bereits getroffene Definition auslesen ----------------
                CbUmsatzsteuer.SelectedIndex = LKlasse.UST_Jahresmeldung_Kennung

                ' Assigning the Kennung just before fired Combo1_SelectedIndexChanged, which set
                ' which radio buttons are visible. Here column 0 checks RadioButton1 and column 1
                ' checks RadioButton2; any other value leaves both as they are.
                Select Case LKlasse.UST_Jahresmeldung_Spalte

                    Case 0
                        Me.RadioButton1.Checked = True

                    Case 1
                        Me.RadioButton2.Checked = True

                End Select


                'für die Voranmeldung

                Combo4.Items.Clear()
                ' The advance return combo uses the same layout, with entries 1 to 36 after "-
                ' keine Zuordnung" at index 0.
                Combo4.Items.Add("- keine Zuordnung")

                For Index = 1 To 36
                    Combo4.Items.Add(Helper.RightS(Space(3) & Format(Index, "###"), 3) & " " & HelperModul.LeftS(T_UmsatzSteuer_Voranmeldung(Index).TEXT & Space(60), 60) & "|" & HelperModul.LeftS(T_UmsatzSteuer_Voranmeldung(Index).NUMMER1 & Space(4), 4) & "|" & HelperModul.LeftS(T_UmsatzSteuer_Voranmeldung(Index).NUMMER2 & Space(4), 4))
                Next

                ' The selection fires Combo4_SelectedIndexChanged, which sets which of
                ' RadioButton3 and RadioButton4 are visible before the column is applied.
                Combo4.SelectedIndex = LKlasse.UST_Voranmeldung_Kennung


                Select Case LKlasse.UST_Voranmeldung_Spalte

                    Case 0
                        Me.RadioButton3.Checked = True

                    Case 1
                        Me.RadioButton4.Checked = True

                End Select

                Me.chkSparkonto.Checked = LKlasse.Sparkonto
                Me.chkKontosperre.Checked = LKlasse.KontoSperre

                'Adressliste
                Adresse_listen()

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Konten_Info_LOAD", ex, ex.Message, True, True, False)
            End Try


            ' The bank fields are filled outside the inner Try, so they still appear if the sums
            ' or tax part failed.
            TxtBankname.Text = LKlasse.Bank.TrimEnd()
            TxtBLZ.Text = LKlasse.BLZ.TrimEnd()
            TxtIBAN.Text = LKlasse.IBAN.TrimEnd()
            TxtBIC.Text = LKlasse.BIC.TrimEnd()
            TxtBankKontonummer.Text = LKlasse.Kontonummer.TrimEnd()
            CbOnlineKonto.Checked = LKlasse.Online
            CbPinTan.Checked = LKlasse.BankingPinTan

            ' Only the stored text is shown here. The contact list itself is filled only when
            ' BtnHBCIKontakt is clicked.
            Me.CbContacts.Text = Trim(LKlasse.BankingHBCI_Text)

            CbHBCI.Checked = LKlasse.BankingHBCI
            CbDTA.Checked = LKlasse.BankingDTA

            'eindeutige Referenz zur DB-Tabelle FIMANKontenplan.vb
            MLon_KontoID = LKlasse.ID
            ' The ID is kept in MLon_KontoID so that the document panel and the save button can
            ' refer to this account later.
            Dokumente_vorhanden_pruefen(LKlasse.ID)

            'KontenArt einlesen-----------------
            'Gliederungstext holen
            If FIMANKontenplan.GInt_Konten_Arten_Gruppe = 0 Then
                ' The global GInt_Konten_Arten_Gruppe decides the text: 0 uses the simple
                ' structure, any other value the complex one. This replaces the combined text the
                ' list handlers wrote when the lists were selected.
                MStr_glied = FIMANKontenplan.T_BilanzGliederung_Art(LKlasse.Kontenart_Gliederung_einfach, FIMANKontenplan.GInt_Konten_Arten_Gruppe).INFO
            Else
                MStr_glied = FIMANKontenplan.T_BilanzGliederung_Art(LKlasse.Kontenart_Gliederung_komplex, FIMANKontenplan.GInt_Konten_Arten_Gruppe).INFO
            End If
            TxtGliederungstext.Text = Trim(MStr_glied)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenInfo:Info_darstellen", ex, ex.Message, True, True, False)
        End Try

        ' Runs after success and after a caught error, so the progress display is always switched
        ' off.
        FortschrittsAnzeigeOff()

        Return text

    End Function

    ''' <summary>
    ''' Sets up BtnDokumentAnsehen for the given account ID with source Konto.
    ''' BtnDokumentAnsehen_Click later reads the button's Tag.
    ''' </summary>
    Public Sub Dokumente_vorhanden_pruefen(ByVal LInt_KontoID As Integer)

        Try
            Dokument_ButtonAnzeige(Me.BtnDokumentAnsehen, LInt_KontoID, eQuelle.Konto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Hilfe_Assistent()

        ' The assistant form is shown without blocking, filled with the module name, texts and
        ' help keyword, and then brought to the front.
        Dim lForm As New AssistentAllgemein
        Dim LStr_Modulname As String

        LStr_Modulname = "Konten-Info"

        lForm.ModulName = "Assistent für '" & LStr_Modulname & "'"
        lForm.ModulVerwendung = "'" & LStr_Modulname & "' verwenden"
        lForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Modulname & "'"
        lForm.Info = "Hier sehen Sie die Einstellungen zu einem Konto. Diese können Sie nach Ihren Wünschen anpassen. Nur die Konto-Nr. kann nicht geändert werden."
        lForm.OfflineHilfe = "OFFLINE_HILFE_Konteninfo"
        lForm.Show()

        'Formular in den Vordergrund holen....
        Vordergrund(lForm, VordergrundArt.BringToFront)

    End Sub

    ''' <summary>
    ''' Hides all six content panels. Each ribbon handler calls this first and then shows its own
    ''' panel, so only one panel is visible at a time.
    ''' </summary>
    Public Sub Panels_Ausblenden()

        panSonstiges.Visible = False
        panUmsatzsteuer.Visible = False
        panBilanzgliederung.Visible = False
        panKonteninfos.Visible = False
        panOnlineBanking.Visible = False
        PanDokumente.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the address linked to the account from KontoDB and fills the four labels. An ad_ID of
    ''' 0 or less, or a failed read, clears them through Adresse_listen_leer. KontoDB must already
    ''' be loaded when this runs.
    ''' </summary>
    Private Sub Adresse_listen()

        OKON()
        If FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).ad_ID > 0 Then
            ' Adressdatenbank öffnen
            FIMANDatenbank.GSQLServer = Draveno_Datenbank_oeffnen(False, False)
            'ADRESSE aus DB einlesen 
            If Adresse_aus_DB_lesen(FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).ad_ID) Then
                Me.Label16.Text = GT_Adressen_Daten.NACHNAME & " " & GT_Adressen_Daten.VORNAME
                Me.Label17.Text = GT_Adressen_Daten.STRAßE
                Me.Label18.Text = GT_Adressen_Daten.PLZ1
                Me.Label19.Text = GT_Adressen_Daten.ORT1
            Else
                Adresse_listen_leer()
            End If
        Else
            Adresse_listen_leer()
        End If

        OKOFF()

    End Sub

    Public Sub Adresse_listen_leer()

        Me.Label16.Text = ""
        Me.Label17.Text = ""
        Me.Label18.Text = ""
        Me.Label19.Text = ""

    End Sub

    ''' <summary>
    ''' Kontopruefen checks the chosen text for the global booking year. On success it leaves the
    ''' found row and class in GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse, which are used to
    ''' show the account name; otherwise "?" is shown.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnterkonto.SelectedIndexChanged

        Dim KTO As String
        KTO = cboUnterkonto.Text
        If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, KTO) Then
            konto1.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
        Else
            konto1.Text = "?"
        End If

    End Sub

    ''' <summary>
    ''' Opens the address handling with both flags True and then reads the chosen address back from
    ''' the INI section under profile INI_ABLAGE_9. The number goes into both Text and Tag of
    ''' TxtAdresse, and aendern converts the Text into ad_ID.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresse.Click

        '14.09.2012 neue Funktion für die Adressverwaltung
        FIMANDatenbank.GSQLServer = Draveno_Datenbank_oeffnen(True, True)
        'Die Adressdaten werden nach Aufruf vom Adresserhaltungsprogramm
        'in die Ini-Datei 'Draveno_Zwischenspeicher.ini' geschrieben
        'ADRESSEN-Daten für FIBUKONTO holen
        Me.Label16.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Nachname", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9) & " " & INIFile.Auslesen("Draveno_Zwischenspeicher", "Vorname", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
        Me.Label17.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Straße", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
        Me.Label18.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "PLZ1", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
        Me.Label19.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Ort1", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)

        Me.TxtAdresse.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)

        TxtAdresse.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)

    End Sub

    ''' <summary>
    ''' The bank code, name and BIC are copied only when the dialog reports that the user accepted
    ''' them. The Using block disposes the dialog on every path.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnBankname.Click

        Try
            Using BankLeitZahlenFenster As New BankLeitZahlen

            BankLeitZahlenFenster.BootVerzeichnis = Konstante.BootPfad()
            BankLeitZahlenFenster.Server = FIMANDatenbank.GSQLServer

            BankLeitZahlenFenster.ShowDialog()

            If BankLeitZahlenFenster.BankLeitZahlen_übernommen = True Then

                TxtBLZ.Text = BankLeitZahlenFenster.Nummer
                TxtBankname.Text = BankLeitZahlenFenster.Bankname
                TxtBIC.Text = BankLeitZahlenFenster.BIC

            End If
            End Using

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenInfo:Button1_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles BtnHBCIKontakt.Click

        Try
            PopulateContacts()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Konten_Info:Button2_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Lists one entry per banking customer. The "Contact" field is used, or the bank code and user
    ''' ID when that field is empty. Selecting the first entry replaces the stored text
    ''' Info_darstellen put into CbContacts.
    ''' </summary>
    Private Sub PopulateContacts()

        Dim BacCustomer As BankingApplicationComponents.BACCustomer
        Dim fieldContent As String

        Info_Zeile("INFO", "Die Überweisungs-Kontakte werden ermittelt ...", "", False)

        Try

            Me.CbContacts.Items.Clear()

            For Each BacCustomer In HBCINet.BAC.Banking.Customers

                fieldContent = BacCustomer.Fields("Contact")

                If (fieldContent.Length = 0) Then
                    ' Eintrag ist LEER
                    fieldContent = BacCustomer.BankCode & " " & BacCustomer.UserID
                End If

                Me.CbContacts.Items.Add(fieldContent)

            Next BacCustomer

            '--- den ersten Kontakt auswählen
            If (Me.CbContacts.Items.Count > 0) Then
                Me.CbContacts.SelectedIndex = 0
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Konten_Info:PopulateContacts", ex, ex.Message, True, True, False)
        End Try

    End Sub


    ''' <summary>
    ''' EING1 and EING2 of the chosen annual return entry decide which column buttons are visible.
    ''' When only the second one is offered, it is checked, so aendern saves column 1. Index 0, "-
    ''' keine Zuordnung", reads table entry 0.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbUmsatzsteuer.SelectedIndexChanged

        ' Eingang oder nur Ausgang?

        If T_UmsatzSteuer_Jahresmeldung(CbUmsatzsteuer.SelectedIndex).EING1 = True Then
            Me.RadioButton1.Visible = True
        Else
            Me.RadioButton1.Visible = False
        End If
        If T_UmsatzSteuer_Jahresmeldung(CbUmsatzsteuer.SelectedIndex).EING2 = True Then
            Me.RadioButton2.Visible = True
        Else
            Me.RadioButton2.Visible = False
        End If
        If Me.RadioButton1.Visible = False And Me.RadioButton2.Visible = True Then
            Me.RadioButton2.Checked = True
        End If

        'Den passenden Text ausgeben
        Label8.Text = T_UmsatzSteuer_Jahresmeldung(CbUmsatzsteuer.SelectedIndex).TEXT
        Label14.Text = T_UmsatzSteuer_Jahresmeldung(CbUmsatzsteuer.SelectedIndex).NUMMER1
        Label20.Text = T_UmsatzSteuer_Jahresmeldung(CbUmsatzsteuer.SelectedIndex).NUMMER2

    End Sub

    ''' <summary>
    ''' Same logic as the annual return handler, but for the advance return table and
    ''' RadioButton3/RadioButton4. aendern saves column 1 when RadioButton4 is checked.
    ''' </summary>
    Private Sub Combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.SelectedIndexChanged

        'Eingang oder nur Ausgang?

        If T_UmsatzSteuer_Voranmeldung(Combo4.SelectedIndex).EING1 = True Then
            Me.RadioButton3.Visible = True
        Else
            Me.RadioButton3.Visible = False
        End If
        If T_UmsatzSteuer_Voranmeldung(Combo4.SelectedIndex).EING2 = True Then
            Me.RadioButton4.Visible = True
        Else
            Me.RadioButton4.Visible = False
        End If
        If Me.RadioButton3.Visible = False And Me.RadioButton4.Visible = True Then
            Me.RadioButton4.Checked = True
        End If

        'Den passenden Text ausgeben
        Label9.Text = T_UmsatzSteuer_Voranmeldung(Combo4.SelectedIndex).TEXT
        Label21.Text = T_UmsatzSteuer_Voranmeldung(Combo4.SelectedIndex).NUMMER1
        Label22.Text = T_UmsatzSteuer_Voranmeldung(Combo4.SelectedIndex).NUMMER2

    End Sub

    ''' <summary>
    ''' The chosen index is written into KontoDB at once, so the in-memory record changes even if
    ''' the user never saves. Entries with ABSCHLUSS_AUF = 2 show the Erlös combo; all others hide
    ''' it.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbEinfacheGliederung.SelectedIndexChanged

        MInt_Index = Me.LbEinfacheGliederung.SelectedIndex

        'ID für den Index aus Liste holen
        FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kontenart_Gliederung_einfach = MInt_Index

        'Gliederungsartentext
        TxtGliederungstext.Text = Trim(FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 0).TEXT) & Space(1) & Trim(FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 0).INFO)

        If FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 0).ABSCHLUSS_AUF = 2 Then
            Me.Label6.Visible = True
            Me.cboErloesberichtigung.Visible = True
        Else
            Me.Label6.Visible = False
            Me.cboErloesberichtigung.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same as the simple list, but against column 1 of the structure table and the
    ''' Kontenart_Gliederung_komplex field.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbKomplexeGliederung.SelectedIndexChanged

        MInt_Index = Me.LbKomplexeGliederung.SelectedIndex
        'ID für den Index aus Liste holen
        FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kontenart_Gliederung_komplex = MInt_Index
        'Gliederungsartentext
        TxtGliederungstext.Text = Trim(FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 1).TEXT) & Space(1) & Trim(FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 1).INFO)

        If FIMANKontenplan.T_BilanzGliederung_Art(MInt_Index, 1).ABSCHLUSS_AUF = 2 Then
            Me.Label6.Visible = True
            Me.cboErloesberichtigung.Visible = True
        Else
            Me.Label6.Visible = False
            Me.cboErloesberichtigung.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies every control into KontoDB(mKontenZeile, mKontenKlasse) and saves only that entry for
    ''' the year in cboJahr, without sums. It then lists the chart again for the account's class.
    ''' Any exception is shown, and the method returns normally.
    ''' </summary>
    Private Sub aendern()

        Dim LStr_Buchungsjahr As String

        Try
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Nummer = Me.LblKontonummer.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kurzzeichen = Me.TxtKurzzeichen.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Namen1 = Me.TxtText1.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Namen2 = Me.TxtText2.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Namen3 = Me.TxtText3.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Bemerkungen = Me.TxtBemerkungen.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).ad_ID = ConvertToInteger(TxtAdresse.Text)
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Steuerkennung = Me.CkUmsatzsteuerabzug.Checked
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).UST_Jahresmeldung_Kennung = Me.CbUmsatzsteuer.SelectedIndex
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).UST_Voranmeldung_Kennung = Me.Combo4.SelectedIndex
            ' The mapping mirrors Info_darstellen: a checked second button is stored as column 1,
            ' anything else as 0.
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).UST_Jahresmeldung_Spalte = If(Me.RadioButton2.Checked, 1, 0)
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).UST_Voranmeldung_Spalte = If(Me.RadioButton4.Checked, 1, 0)

            ' Index 0 is "- kein", which is stored as an empty string. Any other index stores the
            ' full combo text as built by Kontoanzeige.
            If Me.cboUnterkonto.SelectedIndex > 0 Then
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Unterkonto = Me.cboUnterkonto.Text
            Else
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Unterkonto = ""
            End If

            If Me.cboErloesberichtigung.SelectedIndex > 0 Then
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Erloesberichtigung = Me.cboErloesberichtigung.Text
            Else
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Erloesberichtigung = ""
            End If

            Dim LStr_Text As String = CbUmsatzsteuer.Text

            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Text) = True Then
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Erloesberichtigung = CbUmsatzsteuer.Text
            End If

            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Bank = TxtBankname.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BLZ = TxtBLZ.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).IBAN = TxtIBAN.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BIC = TxtBIC.Text

            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kontonummer = TxtBankKontonummer.Text
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Online = CbOnlineKonto.Checked
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BankingPinTan = CbPinTan.Checked
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BankingHBCI_Text = Helper.Trim(CbContacts.Text)
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BankingHBCI = CbHBCI.Checked
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).BankingDTA = CbDTA.Checked

            'Bilanzgliederungs-Zuordnung

            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kontenart_Gliederung_einfach = Me.LbEinfacheGliederung.SelectedIndex
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Kontenart_Gliederung_komplex = Me.LbKomplexeGliederung.SelectedIndex
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Sparkonto = Me.chkSparkonto.Checked
            FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).KontoSperre = Me.chkKontosperre.Checked

            ' The label was set to "0" or "1" by Info_darstellen, so only exactly "0" stores 0.
            If Me.LblKontoBelegt.Text = "0" Then
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Konto_belegt = 0
            Else
                FIMANKontenplan.KontoDB(Me.mKontenZeile, Me.mKontenKlasse).Konto_belegt = 1
            End If

            ' The record is saved for the year shown in cboJahr, which can differ from the global
            ' booking year used by the lookups.
            LStr_Buchungsjahr = cboJahr.Text
            KontenplanDatenbank_speichern_ohneSummen(LStr_Buchungsjahr, Me.mKontenZeile, Me.mKontenKlasse, FIMANDatenbank.GSQLServer)
            '------------------------------------------------------------------------------------------------------------------------------------------

            'Den Kontenplan in der Mitte aktualisieren
            Kontenplan_Komplex_Verwalten.KontenPlanListen(mKontenKlasse, "")
            '------------------------------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenInfo:aendern", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_Konteninfo")

    End Sub

    ''' <summary>
    ''' InitializeComponent must run before FarbenFestlegen, because the styling accesses the
    ''' designer's controls.
    ''' </summary>
    Public Sub New()


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FarbenFestlegen()

    End Sub


    ''' <summary>
    ''' Loads a single account by row, class and year. When the result is Nothing, it shows a
    ''' message and still returns Nothing, and the caller's Catch handles the following member
    ''' access.
    ''' </summary>
    Private Function KontenDaten_Einlesen(ByVal LKontenZeile As Integer, ByVal LKontenKlasse As Integer, ByVal LStr_Buchungsjahr As String) As FIMANKontenplan

        Dim LKlasse As FIMANKontenplan

        'Konto einlesen
        LKlasse = KontenplanDatenbank_laden(LStr_Buchungsjahr, LKontenZeile, LKontenKlasse, FIMANDatenbank.GSQLServer, False)
        If IsNothing(LKlasse) Then
            Agenten_Speak("Konto einlesen", "Das Konto konnte nicht ausgelesen werden", True, True, CType(1, AgentenSpeakIcons))
        End If

        Return LKlasse

    End Function

    ''' <summary>
    ''' Every year change reloads the whole display for that year. This also fires while
    ''' Jahre_auflisten sets the selection.
    ''' </summary>
    Private Sub cboJahr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboJahr.SelectedIndexChanged
        'Buchungsjahr umstellen
        Info_darstellen(cboJahr.Text)

    End Sub

    ''' <summary>
    ''' Shows only the Sonstiges panel, after Panels_Ausblenden has hidden all others.
    ''' </summary>
    Private Sub BtnSonstiges_Click(sender As Object, e As EventArgs) Handles RbSonstiges.Click

        'Auswahl des Menüpunktes Sonstiges
        Panels_Ausblenden()
        panSonstiges.Visible = True

    End Sub

    ''' <summary>
    ''' Shows only the online banking panel.
    ''' </summary>
    Private Sub BtnOnlineBanking_Click(sender As Object, e As EventArgs) Handles RbOnlineBanking.Click

        'Auswahl des Menüpunktes OnlineBanking
        Panels_Ausblenden()
        panOnlineBanking.Visible = True

    End Sub

    ''' <summary>
    ''' Shows only the account info panel with sums and balances.
    ''' </summary>
    Private Sub BtnKonteninfos_Click(sender As Object, e As EventArgs) Handles RbKonteninfos.Click

        'Auswahl des Menüpunktes KontenInfos
        Panels_Ausblenden()
        panKonteninfos.Visible = True

    End Sub

    ''' <summary>
    ''' Shows only the sales tax panel.
    ''' </summary>
    Private Sub BtnUmsatzsteuer_Click(sender As Object, e As EventArgs) Handles RbUmsatzsteuer.Click

        'Auswahl des Menüpunktes Umsatzsteuer
        Panels_Ausblenden()
        panUmsatzsteuer.Visible = True

    End Sub

    ''' <summary>
    ''' Shows only the structure panel, the same panel Load makes visible at start.
    ''' </summary>
    Private Sub BtnBilanzgliederung_Click(sender As Object, e As EventArgs) Handles RbBilanzgliederung.Click

        'Auswahl des Menüpunktes Bilanzgliederung
        Panels_Ausblenden()
        panBilanzgliederung.Visible = True

    End Sub

    Private Sub BtnHilfe_Click(sender As Object, e As EventArgs) Handles BtnHilfe.Click

        Offline_Hilfe_anzeigen()

    End Sub

    ''' <summary>
    ''' Saves without closing, so the form stays open for further changes.
    ''' </summary>
    Private Sub BtnSichern_Click(sender As Object, e As EventArgs) Handles BtnSichern.Click

        aendern()

    End Sub

    ''' <summary>
    ''' Closing runs even if aendern reported an error, because aendern catches its own exceptions.
    ''' Close also triggers FormClosing, which stores the window position.
    ''' </summary>
    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        'Neu - müssen wir uns keine Gedanken machen, ob neue Daten auch gespeichert wurden
        aendern()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The document button is refreshed for the loaded account ID before the panel is shown.
    ''' </summary>
    Private Sub RbDokumente_Click(sender As Object, e As EventArgs) Handles RbDokumente.Click

        'Auswahl des Menüpunktes Dokumente
        Panels_Ausblenden()

        'Dokumentsuche
        Dokumente_vorhanden_pruefen(MLon_KontoID)

        PanDokumente.Visible = True

    End Sub

    ''' <summary>
    ''' Toggles the input tab for a new document on each click.
    ''' </summary>
    Private Sub BtnDokumentHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnDokumentHinzufuegen.Click

        If TabAdresseDokument.Visible = False Then
            TabAdresseDokument.Visible = True
        Else
            TabAdresseDokument.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The Tag is converted to an integer before it is passed as the document reference.
    ''' </summary>
    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehen.Click

        Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehen.Tag), eQuelle.Konto)

    End Sub

    ''' <summary>
    ''' The file dialog fills the link, title and path controls passed to it.
    ''' </summary>
    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click

        FIMANDokumente.Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)

    End Sub

    ''' <summary>
    ''' The fields are cleared only when saving succeeded. The input tab is hidden and the view
    ''' button refreshed in either case, so a new document shows up at once.
    ''' </summary>
    Private Sub BtnDokumentSave_Click(sender As Object, e As EventArgs) Handles BtnDokumentSave.Click

        Dim LStr_Titel As String = TxtTitel.Text
        Dim LStr_Beschreibung As String = TxtBeschreibung.Text
        Dim LStr_Text As String = TxtLink.Text
        Dim LLng_Kto_ID As Long = MLon_KontoID

        'Offline-Ablage in Tabellen Dokumente und TagsDokumente
        If Dokumente_speichern(eQuelle.Konto, LLng_Kto_ID, LStr_Titel, LStr_Beschreibung, LStr_Text) Then

            'Alle Felder leeren
            FIMANDokumente.Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
        End If

        '---------------------------------------------------------------------------------------

        TabAdresseDokument.Visible = False

        'neues Aktualisieren des Buttons wegen Dokumenten-Anzeige
        Dokumente_vorhanden_pruefen(MLon_KontoID)

    End Sub

    ''' <summary>
    ''' Opens the general assistant form with texts for this module.
    ''' </summary>
    Private Sub RbAssistent_Click(sender As Object, e As EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent()
    End Sub

End Class
