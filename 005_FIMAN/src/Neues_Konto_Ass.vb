Imports System.Windows.Forms.Form

Imports BankingApplicationComponents
Imports CalendarLibrary
Public Class Neues_Konto_Ass
    Private MInt_Art1 As Integer
    Private MInt_Art2 As Integer
    Private MBoo_nicht_angelegt As Boolean
    Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
        Module_ausblenden()
        Picture1.Visible = True
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim MStrKundenNr As String
        ' Padding with 200 spaces before taking 15 characters gives the lookup key a fixed width
        ' of 15. A short number is filled with spaces, and anything past 15 characters is cut off.
        MStrKundenNr = HelperModul.LeftS(txtKontoNummer.Text & Space(200), 15)
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, MStrKundenNr) = True Then   'schon vorhanden
            Bezeichnung5.Visible = True
            txtKontoNummer.Focus()
        Else
            Bezeichnung5.Visible = False
            Dim MStrKurzzeichen As String
            MStrKurzzeichen = HelperModul.LeftS(txtKurzzeichen.Text & Space(200), 15)
            ' The short code is checked with the same account lookup as the number. A short code
            ' that equals an existing account number is therefore rejected too, and Bezeichnung5
            ' shows the warning for both cases.
            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, MStrKurzzeichen) = True Then   'schon vorhanden
                Bezeichnung5.Visible = True
                txtKurzzeichen.Focus()
            Else
                Bezeichnung5.Visible = False
                Module_ausblenden()
                Picture3.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler name does not match the control. It handles btnWeiter, the start page's forward
    ''' button.
    ''' </summary>
    Private Sub Command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click
        Module_ausblenden()
        Picture2.Visible = True
    End Sub

    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        Module_ausblenden()
        Picture9.Visible = True
    End Sub

    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        Module_ausblenden()
        Picture7.Visible = True
    End Sub

    Private Sub Command17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command17.Click

        Try


            Using BankleitZahlen As New BankLeitZahlen
            BankleitZahlen.BootVerzeichnis = Konstante.BootPfad
            BankleitZahlen.Server = FIMANDatenbank.GSQLServer
            BankleitZahlen.ShowDialog()

            ' The bank fields change only when the dialog reports that a bank code was taken over.
            ' Cancelling leaves them untouched.
            If BankleitZahlen.BankLeitZahlen_übernommen = True Then
                txtBLZ.Text = BankleitZahlen.Nummer
                txtBankname.Text = BankleitZahlen.Bankname
                txtBIC.Text = BankleitZahlen.BIC
            End If
            End Using

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "NeuesKontoAss:Command17_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command18.Click
        Dim MobjBACBanking As New BACBankingClass
        Dim Contacts As BACCustomer
        Dim neuerKontakt As String

        MobjBACBanking.Options("ProductName") = Konstanten.FinTS_Produktregistrierungsnummer

        'liest die Kunden bei der Datev/Star-Geldbörse aus
        Combo6.Items.Clear()
        ' The list is cleared first, so calling this again after the contact wizard does not
        ' duplicate entries.
        For Each Contacts In MobjBACBanking.Customers

            neuerKontakt = Contacts.Fields("Contact")
            ' A customer without a "Contact" field is listed as bank code plus user ID.
            If neuerKontakt = "" Then neuerKontakt = Contacts.BankCode & " " & Contacts.UserID
            Combo6.Items.Add(Trim(neuerKontakt))
        Next
        ' The first customer is preselected only when the list is not empty. Setting SelectedIndex
        ' on an empty combo would throw.
        If Combo6.Items.Count <> 0 Then
            Combo6.SelectedIndex = 0
        End If

    End Sub


    Private Sub Command19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHBCIEinrichten.Click

        Try

            Dim yourbankingobj As IBACCustomer

            yourbankingobj = HBCINet.BAC.Banking.RunNewContactWizard
            ' This re-reads the customer list so that a contact created in the wizard appears in
            ' Combo6.
            Command18_Click(sender, e)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "mnuNeuerKontakt_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Command20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKontoZurueck.Click
        Module_ausblenden()
        Picture3.Visible = True
    End Sub

    Private Sub Command21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKontoWeiter.Click
        Module_ausblenden()
        Picture5.Visible = True
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Module_ausblenden()
        Picture2.Visible = True
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Module_ausblenden()
        Picture9.Visible = True
    End Sub

    Private Sub Command15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZuordnungZurueck.Click
        Module_ausblenden()
        Picture7.Visible = True
    End Sub

    Private Sub Command14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZuordnungWeiter.Click
        Module_ausblenden()
        Picture6.Visible = True
    End Sub

    Private Sub Command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command13.Click
        Module_ausblenden()
        Picture5.Visible = True
    End Sub

    Private Sub Command10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command10.Click
        ' Index 0 counts as "no assignment made", so the step does not advance until another entry
        ' of List1 has been clicked.
        If MInt_Art1 = 0 Then
            Agenten_Speak("Gliederungszugehörigkeit", "Sie haben noch keine Gliederungszordnung vorgenommen. Bitte geben Sie die Zugehörigkeit zur Gliederung an.", True, True, AgentenSpeakIcons.Keine)
        Else
            Module_ausblenden()
            Picture8.Visible = True
        End If
    End Sub

    Private Sub Command16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command16.Click
        ' The returned server replaces the global FIMANDatenbank.GSQLServer, which later loads and
        ' saves also use.
        FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
        Text6.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
        Text6.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
    End Sub

    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        Module_ausblenden()
        Picture7.Visible = True
    End Sub

    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        ' Close runs after konto_anlegen unless a duplicate or a full class kept the account from being created;
        ' a duplicate brings back the page of number and short code with its warning.
        konto_anlegen()
        If Not MBoo_nicht_angelegt Then Me.Close()
    End Sub

    Private Sub konto_anlegen()
        Dim MInt_leer As Integer
        Dim MStr_Nummer As String
        Dim MStr_Name1 As String
        Dim MInt_I1 As Integer
        Dim MInt_I4 As Integer

        OKON()
        MBoo_nicht_angelegt = False
        MStr_Nummer = HelperModul.LeftS(txtKontoNummer.Text & Space(200), 15)
        ' Nothing in the save block runs unless File_Check accepts the padded number, and that
        ' includes the refresh at the end.
        If File_Check(MStr_Nummer) = True Then
            ' This repeats both duplicate checks from Command1_Click because the fields can still
            ' be edited after leaving that page.
            If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, MStr_Nummer) = True Then   'schon vorhanden
                MBoo_nicht_angelegt = True
                Module_ausblenden() : Picture2.Visible = True
                Bezeichnung5.Visible = True
                txtKontoNummer.Focus()
            Else
                Bezeichnung5.Visible = False
                MStr_Name1 = HelperModul.LeftS(txtKurzzeichen.Text & Space(200), 15)
                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, MStr_Name1) = True Then   'schon vorhanden
                    MBoo_nicht_angelegt = True
                    Module_ausblenden() : Picture2.Visible = True
                    Bezeichnung5.Visible = True
                    txtKurzzeichen.Focus()
                Else
                    Bezeichnung5.Visible = False
                    'Suche, ob es noch freie Kontoplaetze gibt
                    MInt_leer = 0
                    ' The column is the index of the selected account class. The combo is filled
                    ' with 0 to 9 in Load, so the index matches the class columns 0 to 9 of
                    ' KontoDB.
                    MInt_I4 = cboKontenklasse.SelectedIndex
                    ' The loop runs downward and overwrites MInt_leer at every free row, so it
                    ' ends holding the lowest free row of the class. For example, if rows 4 and 17
                    ' are free, it ends at 4.
                    For MInt_I1 = 330 To 0 Step -1
                        If FIMANKontenplan.KontoDB(MInt_I1, MInt_I4).Konto_belegt = 0 Then
                            MInt_leer = MInt_I1
                        End If
                    Next MInt_I1

                    ' If no row is free, MInt_leer stays 0 and row 0 is occupied, so this test
                    ' fails and the "cannot create" message is shown instead of overwriting an
                    ' account.
                    If FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Konto_belegt = 0 Then

                        'hier die Daten verschieben
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Nummer = txtKontoNummer.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Kurzzeichen = txtKurzzeichen.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Namen1 = Text3.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Namen2 = Text4.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Namen3 = Text5.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).ad_ID = ConvertToInteger(Text6.Tag)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Konto_belegt = 1
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Kontenart_Gliederung_einfach = CShort(MInt_Art1)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Kontenart_Gliederung_komplex = CShort(MInt_Art2)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Steuerkennung = False
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Anlegen = Now()

                        ' Index 0 is the "- keine Zuordnung" placeholder added in
                        ' Konten_auflisten, so only a real account choice is stored, as its
                        ' display text.
                        If Combo3.SelectedIndex > 0 Then
                            FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Unterkonto = Combo3.Text
                        Else
                            FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Unterkonto = ""
                        End If
                        If Combo1.SelectedIndex > 0 Then
                            FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Erloesberichtigung = Combo1.Text
                        Else
                            FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Erloesberichtigung = ""
                        End If
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).UST_Jahresmeldung_Kennung = CShort(cboUmsatzsteuerkennung.SelectedIndex)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).UST_Voranmeldung_Kennung = CShort(cboUmsatzsteuerVorauszahlungKennung.SelectedIndex)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).UST_Jahresmeldung_Spalte = If(Option_spalte1.Checked, 1, 0)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).UST_Voranmeldung_Spalte = If(Option_spalte_VZ1.Checked, 1, 0)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Bank = txtBankname.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BLZ = txtBLZ.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).IBAN = txtIBAN.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BIC = txtBIC.Text
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Kontonummer = Text9.Text

                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Online = Check1.Checked
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BankingPinTan = Check3.Checked
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BankingHBCI_Text = Trim(Combo6.Text)
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BankingHBCI = Check4.Checked
                        FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).BankingDTA = Check5.Checked


                        ' The booking record is only created when the chart-of-accounts row was
                        ' saved. The fields are cleared below in either case.
                        If FIBU_Modul.KontenplanDatenbank_speichern(FIMANParameter.GStr_BuchungsJahr, MInt_leer, MInt_I4, FIMANDatenbank.GSQLServer) = True Then
                            FIBU_Modul.Buchenanlegen(FIMANParameter.GStr_BuchungsJahr, FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Nummer, Format(Now, "dd.MM.yyyy"))
                        End If
                        ' Clearing the inputs before filling the labels is fine because the labels
                        ' read back from KontoDB, not from the text boxes.
                        konto_loeschen()
                        Label8.Text = FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Nummer
                        Label9.Text = FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Kurzzeichen
                        Label10.Text = FIMANKontenplan.KontoDB(MInt_leer, MInt_I4).Namen1
                    Else
                        MBoo_nicht_angelegt = True
                        Agenten_Speak("Konto", "Konnte dieses Konto nicht anlegen !", True, True, AgentenSpeakIcons.Keine)
                    End If
                End If
            End If


            ' This reloads the chart and refills Combo1 and Combo3, so the new account appears as
            ' a linkable account.
            TopMost = True
            Konten_auflisten()
        End If
        OKOFF()
    End Sub


    Public Sub Konten_auflisten()
        Dim MInt_I1 As Integer
        Dim MInt_I4 As Integer


        ' The placeholder must be added first so that index 0 means "no link" in konto_anlegen.
        Combo1.Items.Clear()
        Combo1.Items.Add("- keine Zuordnung")
        Combo3.Items.Clear()
        Combo3.Items.Add("- keine Zuordnung")

        '*** Konten in Combo eintragen


        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)

        ' If the load returns Nothing, both combos keep only the placeholder and no progress
        ' display is started.
        If True = IsNothing(FIMANKontenplan.KontoDB) Then
        Else

            For MInt_I4 = 0 To 9
                ' Progress goes from 0 to 100 across the ten classes. For example, class 3 gives
                ' CInt(100 * 3 / 9) = 33 and class 9 gives 100.
                FortschrittsAnzeige(0 + CInt(100 * (MInt_I4) / 9))
                ' Rows 0 to 330 per class, the same range that konto_anlegen searches for a free
                ' row.
                For MInt_I1 = 0 To 330
                    ' An unreadable row is only reported, and the listing goes on with the next
                    ' row.
                    If True = IsNothing(FIMANKontenplan.KontoDB(MInt_I1, MInt_I4)) Then
                        Info_Zeile("Warning", "Das Konto (Zeile:" + CStr(MInt_I1) + " / Klasse:" + CStr(MInt_I4) + " ) kann nicht gelesen werden.", "", False)
                    Else
                        If FIMANKontenplan.KontoDB(MInt_I1, MInt_I4).Konto_belegt = 1 Then
                            Combo1.Items.Add(FIBU_Modul.Kontoanzeige(MInt_I1, MInt_I4))
                            Combo3.Items.Add(FIBU_Modul.Kontoanzeige(MInt_I1, MInt_I4))
                        End If
                    End If
                Next

            Next
            FortschrittsAnzeigeOff()
        End If

    End Sub

    Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command9.Click
        Module_ausblenden()
        Picture8.Visible = True
    End Sub

    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        Module_ausblenden()
        Picture4.Visible = True
    End Sub


    Private Sub konto_loeschen()
        txtKontoNummer.Text = ""
        txtKurzzeichen.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Text6.Tag = ""
        txtBankname.Text = ""
        txtBLZ.Text = ""
        Text9.Text = ""
        txtIBAN.Text = ""
        txtBIC.Text = ""
        ' Resetting to class 0 assumes Load has already filled cboKontenklasse; an empty combo
        ' would throw here.
        cboKontenklasse.SelectedIndex = 0


    End Sub

    Private Sub Neues_Konto_Ass_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This runs on every close, including the close after saving, so the Check2 choice is
        ' always stored.
        FIMANParameter.GBoo_Assistent_Konto_anlegen = Check2.Checked
        FIMANParameter.Parameter_Assistent_Speichern(Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Assistent_)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Assistent_)

        FIMANFarben.ButtonAnpassung(Command1, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command10, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command11, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command13, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command16, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command17, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command18, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command2, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command3, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command4, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command5, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command6, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command7, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command8, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(Command9, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnHBCIEinrichten, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnKontoWeiter, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnKontoZurueck, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnWeiter, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnZuordnungWeiter, FormArt.Assistent_, False)
        FIMANFarben.ButtonAnpassung(btnZuordnungZurueck, FormArt.Assistent_, False)

        FIMANFarben.ListBoxAnpassung(List1, True, FormArt.Assistent_, BorderStyle.None, FormName.Keine)

    End Sub

    Private Sub Neues_Konto_Ass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MInt_Index As Integer

        Info_Zeile("INFO", "neues Konto anlegen", "", False)

        BilanzGliederung_auflisten()
        Konten_auflisten()

        ' The tax text tables are read only once per session and reused after that.
        If GBoo_UST_Jahresmeldung_Text_eingelesen = False Then Umsatz_Steuer_Beschriftung()
        If GBoo_UST_Voranmeldung_Text_eingelesen = False Then UmsatzSteuerVoranmeldung_Beschriftung()
        'Combobox füllen für erlaubte Werte für Umsatzsteuerkennung:
        Umsatzsteuer_Liste_fuellen(cboUmsatzsteuerkennung, T_UmsatzSteuer_Jahresmeldung, 113)
        Umsatzsteuer_Liste_fuellen(cboUmsatzsteuerVorauszahlungKennung, T_UmsatzSteuer_Voranmeldung, CInt_Max_UmsatzSteuer_Voranmeldung)

        cboKontenklasse.Items.Clear()
        For MInt_Index = 0 To 9
            cboKontenklasse.Items.Add(Helper.Trim(MInt_Index.ToString))
        Next
        cboKontenklasse.SelectedIndex = 0

        Module_ausblenden()
        Picture1.Visible = True


        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_NeuesKonto")

    End Sub

    Private Sub Umsatzsteuer_Liste_fuellen(Liste As ComboBox, Tabelle() As UMSATZ_STEUER_ERKLÄRUNG, Bis As Integer)
        Dim MInt_Index As Integer
        Liste.Items.Clear()
        Liste.Items.Add("- keine Zuordnung")
        ' Blank texts are added as " " rather than skipped. That keeps the combo index equal to
        ' the table index, with 0 being "- keine Zuordnung", which is why konto_anlegen stores
        ' SelectedIndex directly.
        For MInt_Index = 1 To Bis
            If Tabelle(MInt_Index).TEXT <> "" Then
                Liste.Items.Add(Tabelle(MInt_Index).TEXT)
            Else
                Liste.Items.Add(" ")
            End If
        Next MInt_Index

        Liste.SelectedIndex = 0
    End Sub

    Public Sub Hilfe_Assistent()

        Dim AssFrm As New AssistentAllgemein
        Dim Kopftext As String = "Neues Konto"
        AssFrm.ModulName = "Assistent für '" & Kopftext & "'"
        AssFrm.ModulVerwendung = "'" & Kopftext & "' verwenden"
        AssFrm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Kopftext & "'"
        AssFrm.Info = "Hier legen Sie ein neues Konto an. Bitte ordnen Sie dieses der Gliederung zu, damit der Jahresabschluß korrekt ablaufen kann."
        AssFrm.OfflineHilfe = "OFFLINE_HILFE_NeuesKonto"
        AssFrm.Show()
        Vordergrund(AssFrm, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Public Sub BilanzGliederung_auflisten()
        Dim MInt_I0 As Integer
        Dim MStr_String As String

        'BilanzGliederung_füllen
        List1.Items.Clear()
        ' Entries with KOMMENTAR = 1 are indented by three spaces. Every row is still added, so
        ' list index and table row stay equal.
        For MInt_I0 = 0 To GInt_T_KoAnz(0)
            If T_BilanzGliederung_Art(MInt_I0, 0).KOMMENTAR = 1 Then
                MStr_String = Space(3)
            Else
                MStr_String = ""
            End If
            MStr_String = MStr_String & T_BilanzGliederung_Art(MInt_I0, 0).TEXT
            List1.Items.Add(MStr_String)
        Next

        Text7.Text = Trim(T_BilanzGliederung_Art(GInt_Art, GInt_Konten_Arten_Gruppe).INFO)

        ' List1 has GInt_T_KoAnz(0) + 1 items, so this bound keeps the selection inside the list.
        ' On first load MInt_Art1 is 0 and the first entry is preselected.
        If MInt_Art1 <= GInt_T_KoAnz(0) Then
            List1.SetSelected(MInt_Art1, True)
        End If

    End Sub


    ''' <summary>
    ''' Every page change hides all nine panels first and then shows one, so exactly one page is
    ''' visible at a time.
    ''' </summary>
    Public Sub Module_ausblenden()
        Picture1.Visible = False
        Picture2.Visible = False
        Picture3.Visible = False
        Picture4.Visible = False
        Picture5.Visible = False
        Picture6.Visible = False
        Picture7.Visible = False
        Picture8.Visible = False
        Picture9.Visible = False
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_NeuesKonto")
    End Sub


    Private Sub List1_Click(sender As Object, e As EventArgs) Handles List1.Click
        Dim MInt_Art As Integer
        MInt_Art = List1.SelectedIndex
        ' MInt_Art1 is the row in T_BilanzGliederung_Art. List1 holds one item per row in table
        ' order, so the list index can be used as the row.
        MInt_Art1 = MInt_Art
        Text7.Text = Trim(T_BilanzGliederung_Art(MInt_Art, 0).TEXT) & Chr(13) & Trim(T_BilanzGliederung_Art(MInt_Art, 0).INFO)

    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub btnAssistent_Click(sender As Object, e As EventArgs) Handles btnAssistent.Click
        Hilfe_Assistent()
    End Sub

End Class
