''' <summary>
''' A wizard-style form that shows the current licence data and lets the user import a licence code
''' or pick another way to continue. Panels serve as pages: Panel2 offers the main options, Panel3
''' the activation type, Panel5 the code entry and Panel6 the result, and each Weiter or Zurueck
''' handler hides one panel and shows the next. Clicking an option stores a number in one of two
''' fields and enables the matching button, whose handler dispatches on that number. The code import
''' decrypts the text box, splits it into date, name, number and feature flags, writes these into
''' the global licence fields, saves them with Lizenz_Code_schreiben and refreshes the display
''' through Lizenz_Anzeige.
''' </summary>
Public Class Lizenz_Import
    ''' <summary>
    ''' Holds 0 to 5, set by the Option10 to Option15 click handlers and read by Command1_Click;
    ''' each handler stores its value before enabling Command1.
    ''' </summary>
    Dim MInt_Lizenz_Option As Integer
    ''' <summary>
    ''' 0 when RadioButton4 was clicked, 1 for RadioButton3; Button2_Click branches on it.
    ''' </summary>
    Dim MInt_AktivierungsArt As Integer
    ''' <summary>
    ''' Needs the controls created by InitializeComponent, so the parameterless constructor calls it
    ''' right after that.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True ' für flackerfreie Anzeige
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FIMAN_Professional)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.FIMAN_Professional)
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.FIMAN_Professional)

        FIMANFarben.ButtonAnpassung(btnAktivierungZurueck, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(btnAktivierungWeiter, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(Button3, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(btnLizenzcodeWeiter, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(btnLizenzcodeZurueck, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(btnFertig, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(btnEndeZurueck, FormArt.FIMAN_Professional, False)
        FIMANFarben.ButtonAnpassung(Command1, FormArt.FIMAN_Professional, False)


        FIMANFarben.Schriftanpassung(RadioButton3, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(RadioButton4, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option10, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option11, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option12, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option13, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option14, FormArt.FIMAN_Professional)
        FIMANFarben.Schriftanpassung(Option15, FormArt.FIMAN_Professional)

        'Copyrightfarben
        Panel4.BackColor = Color.FromArgb(255, 255, 192)
        lblCopyright.ForeColor = Color.Blue
        Label6.ForeColor = Color.Black
        Label9.ForeColor = Color.Black
        Label10.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' The address labels are filled at load time, and Lizenz_Anzeige then copies the global
    ''' licence values into the controls.
    ''' </summary>
    Private Sub Lizenz_Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Info_Zeile("INFO", "Lizenz suchen", "", False)
        'Lizenz
        lblCopyright.Text = "Beispiel Software GmbH"
        Label9.Text = "Beispielweg 2"
        Label10.Text = "12345 Musterstadt"
        Lizenz_Anzeige()
    End Sub
    ''' <summary>
    ''' Case 0 moves from the option page Panel2 to the activation page Panel3; case 1 switches to
    ''' demo status before closing. A value with no case does nothing.
    ''' </summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Select Case MInt_Lizenz_Option
            Case 0 'Lizenz neu einlesen
                Panel3.Visible = True
                Panel2.Visible = False
            Case 1 'letztes Mal
                GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO
                Close()
            Case 2 'Programm beenden
                KI.Chat_Eingabe("programmende")
            Case 3 'Internetseite aufrufen
                Homepage_aufrufen(False)
            Case 4
                KI.Chat_Eingabe("registrierung")
            Case 5
                FIMAN_bestellen()
        End Select
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_LizenzHinweis")
    End Sub
    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        MInt_AktivierungsArt = 0
        btnAktivierungWeiter.Enabled = True
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        MInt_AktivierungsArt = 1
        btnAktivierungWeiter.Enabled = True
    End Sub

    ''' <summary>
    ''' Shareware activation hands over to the chat input and closes the form; code activation opens
    ''' the entry page Panel5.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnAktivierungWeiter.Click
        Select Case MInt_AktivierungsArt
            Case 0
                KI.Chat_Eingabe("shareWare")
                Close()
            Case 1
                Panel5.Visible = True
                Panel3.Visible = False
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnAktivierungZurueck.Click
        Panel3.Visible = False
        Panel2.Visible = True
    End Sub
    Private Sub Option13_Click(sender As Object, e As EventArgs) Handles Option13.Click
        MInt_Lizenz_Option = 3
        Command1.Enabled = True
    End Sub
    ''' <summary>
    ''' With True the embedded browser opens maximised as a child of the main MDI form; with False
    ''' the page goes to the external browser. Command1_Click passes False.
    ''' </summary>
    Private Sub Homepage_aufrufen(LBoo_intern As Boolean)
        If LBoo_intern = True Then
            InternetBrowser_WebView.MdiParent = Hauptmenue_MDIForm
            InternetBrowser_WebView.WindowState = FormWindowState.Maximized
            InternetBrowser_WebView.Show()
            GoLink("https://www.software-homepage.example", InternetBrowser_WebView.WvBrowser)
        Else
            Internet_extern_aufrufen("https://www.software-homepage.example")
        End If

    End Sub
    ''' <summary>
    ''' A demo status outside the three listed cases leaves every status radio button as it was.
    ''' </summary>
    Public Sub Lizenz_Anzeige()
        Label17.Text = GStr_Lizenz_Name
        Label16.Text = GStr_Lizenz_Nummer
        Label15.Text = GStr_Lizenz_Datum
        Label5.Text = GStr_Installations_Datum

        CheckBox3.Checked = GBoo_Lizenz_Haushaltsbuch
        CheckBox2.Checked = GBoo_Lizenz_Börse
        CheckBox1.Checked = GBoo_Lizenz_Banking
        CheckBox4.Checked = GBoo_Lizenz_Anlagen
        Select Case GEnu_Demo ' 0 bei Vollversion
            Case ENUM_DEMO_STATUS.STATUS0VOLLVERSION
                rdbDemo_Status0.Checked = True
            Case ENUM_DEMO_STATUS.STATUS1TESTVERSION30TAGE
                rdbDemo_Status1.Checked = True
            Case ENUM_DEMO_STATUS.STATUS2DEMO
                rdbDemo_Status2.Checked = True
        End Select


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub
    ''' <summary>
    ''' Button3 closes the form, so the flag decides whether the user can leave without choosing an
    ''' option.
    ''' </summary>
    Public Sub New(LBoo_Abbrechen_anzeigen As Boolean)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Button3.Visible = LBoo_Abbrechen_anzeigen
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ' The window keeps its own dark background; its buttons get the program's button colours, as
        ' FarbenFestlegen gives them (in the designer's transparent colours they could not be read).
        For Each Knopf In {btnAktivierungZurueck, btnAktivierungWeiter, Button3, btnLizenzcodeWeiter, btnLizenzcodeZurueck, btnFertig, btnEndeZurueck, Command1}
            FIMANFarben.ButtonAnpassung(Knopf, FormArt.FIMAN_Professional, False)
        Next
    End Sub

    Private Sub Option14_Click(sender As Object, e As EventArgs) Handles Option14.Click
        MInt_Lizenz_Option = 4
        Command1.Enabled = True
    End Sub
    Private Sub Option15_Click(sender As Object, e As EventArgs) Handles Option15.Click
        MInt_Lizenz_Option = 5
        Command1.Enabled = True
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles btnFertig.Click
        Close()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles btnEndeZurueck.Click
        Panel5.Visible = True
        Panel6.Visible = False
    End Sub
    ''' <summary>
    ''' Every accepted part of the licence adds one to LInt_Zaehler, and only a total of 4 counts as
    ''' valid. Each field ends at a vbCr, and the next one starts two characters after it, skipping
    ''' the vbCr and the character that follows.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnLizenzcodeWeiter.Click
        Dim LBoo_Lizenz_FIMAN_eingegebenErsetzen As Boolean
        Dim LStr_Code_FIMAN As String
        Dim LInt_Pos1, LInt_Pos As Integer
        Dim LInt_Zaehler As Integer
        LBoo_Lizenz_FIMAN_eingegebenErsetzen = False
        LInt_Pos = 0
        LInt_Pos1 = 1
        LInt_Zaehler = 0
        ' Placeholder value for the feature code until the decrypted text supplies one.
        LStr_Code_FIMAN = "0000"
        ' Paired with OKOFF at the end; the Try block catches any failure, so OKOFF is still
        ' reached.
        OKON()
        Try
            Dim PStr_Passwort As String = "FIMAN"
            Dim Wandler1 As Simple3Des
            Dim LstrVariable As String
            Wandler1 = New Simple3Des(PStr_Passwort)
            LstrVariable = Wandler1.DecryptData(TextBox1.Text)

            ' If no vbCr is found InStr returns 0, the length passed to Mid becomes -1 and Mid
            ' raises an exception, which the Catch turns into an error message with the count
            ' below 4.
            LInt_Pos = InStr(LInt_Pos1, LstrVariable, vbCr, vbBinaryCompare)
            GStr_Lizenz_Datum = Mid(LstrVariable, LInt_Pos1, LInt_Pos - 1)
            GStr_Lizenz_Datum = LeftS(CodeWandeln(GStr_Lizenz_Datum, False), 10)
            If GStr_Lizenz_Datum <> "" Then LInt_Zaehler = LInt_Zaehler + 1
            LInt_Pos1 = LInt_Pos
            LInt_Pos = InStr(LInt_Pos1 + 1, LstrVariable, vbCr, vbBinaryCompare)
            ' Example: first vbCr at 11 and next at 20 gives Mid(text, 13, 7), that is characters
            ' 13 to 19.
            GStr_Lizenz_Name = Mid(LstrVariable, LInt_Pos1 + 2, LInt_Pos - LInt_Pos1 - 2)
            GStr_Lizenz_Name = CodeWandeln(GStr_Lizenz_Name, False)
            LInt_Pos1 = LInt_Pos
            If GStr_Lizenz_Name <> "" Then LInt_Zaehler = LInt_Zaehler + 1
            LInt_Pos = InStr(LInt_Pos1 + 1, LstrVariable, vbCr, vbBinaryCompare)
            GStr_Lizenz_Nummer = Mid(LstrVariable, LInt_Pos1 + 2, LInt_Pos - LInt_Pos1 - 2)
            GStr_Lizenz_Nummer = CodeWandeln(GStr_Lizenz_Nummer, False)
            LInt_Pos1 = LInt_Pos
            If GStr_Lizenz_Nummer <> "" Then LInt_Zaehler = LInt_Zaehler + 1

            ' Up to 16 characters after the third separator are read, but only a result of exactly
            ' four characters after CodeWandeln is counted below.
            LStr_Code_FIMAN = Mid(LstrVariable, LInt_Pos1 + 2, 16)
            LStr_Code_FIMAN = CodeWandeln(LStr_Code_FIMAN, False)
            ' Cleared first so a short or missing code leaves no flag from an earlier licence set.
            GBoo_Lizenz_Haushaltsbuch = False
            GBoo_Lizenz_Börse = False
            GBoo_Lizenz_Banking = False
            GBoo_Lizenz_Anlagen = False
            ' Digits map in order to Haushaltsbuch, Börse, Banking and Anlagen; for example "1010"
            ' grants Haushaltsbuch and Banking only.
            If Mid(LStr_Code_FIMAN, 1, 1) = "1" Then GBoo_Lizenz_Haushaltsbuch = True
            If Mid(LStr_Code_FIMAN, 2, 1) = "1" Then GBoo_Lizenz_Börse = True
            If Mid(LStr_Code_FIMAN, 3, 1) = "1" Then GBoo_Lizenz_Banking = True
            If Mid(LStr_Code_FIMAN, 4, 1) = "1" Then GBoo_Lizenz_Anlagen = True
            If Len(LStr_Code_FIMAN) = 4 Then LInt_Zaehler = LInt_Zaehler + 1
        Catch ex As Exception
            ' The global fields written before the failure keep their new values; the failure
            ' branch below clears the three text fields.
            Anzeige("ERROR", "Lizenz_Import_uebernehmen", ex, ex.Message, True, True, False)
        End Try
        ' Reaching 4 needs a non-empty date, name and number and a four-character feature code.
        If LInt_Zaehler = 4 Then
            LBoo_Lizenz_FIMAN_eingegebenErsetzen = True
        End If
        If LBoo_Lizenz_FIMAN_eingegebenErsetzen = True Then
            lblMeldung_ok.Visible = True
            lblMeldung_falsch.Visible = False
            Lizenz_Code_schreiben()
        Else
            ' The failed result is still saved, so the stored licence text is empty rather than
            ' left from an earlier licence.
            GStr_Lizenz_Datum = ""
            GStr_Lizenz_Name = ""
            GStr_Lizenz_Nummer = ""
            Lizenz_Code_schreiben()
            lblMeldung_ok.Visible = False
            lblMeldung_falsch.Visible = True
        End If
        ' Both outcomes end on the result page Panel6 with the refreshed display, and btnFertig
        ' then closes the form.
        Lizenz_Anzeige()
        Panel6.Visible = True
        Panel5.Visible = False
        btnFertig.Enabled = True
        OKOFF()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' More than 20 characters are needed before the import button is enabled, so a short entry
        ' cannot start the decryption.
        If Len(TextBox1.Text) > 20 Then
            btnLizenzcodeWeiter.Enabled = True
        Else
            btnLizenzcodeWeiter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns from code entry to the activation choice without changing any licence value.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnLizenzcodeZurueck.Click
        Panel5.Visible = False
        Panel3.Visible = True
    End Sub

    Private Sub Option10_Click(sender As Object, e As EventArgs) Handles Option10.Click
        MInt_Lizenz_Option = 0
        Command1.Enabled = True
    End Sub

    Private Sub Option11_Click(sender As Object, e As EventArgs) Handles Option11.Click
        MInt_Lizenz_Option = 1
        Command1.Enabled = True
    End Sub

    Private Sub Option12_Click(sender As Object, e As EventArgs) Handles Option12.Click
        MInt_Lizenz_Option = 2
        Command1.Enabled = True
    End Sub
End Class
