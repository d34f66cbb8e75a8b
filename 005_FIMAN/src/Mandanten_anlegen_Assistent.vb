Imports FIMANFarben
Imports System.ServiceModel
Imports System.DirectoryServices

Public Class Mandanten_anlegen_Assistent
    Dim MStr_Laufwerk, MStr_Pfad, MStr_Mandant As String
    Dim MInt_Mandant_Nr As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PanAssistentStart.Visible = False
        PanBenutzerFestlegen.Visible = True
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PanBenutzerFestlegen.Visible = False
        PanAssistentStart.Visible = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The length counts untrimmed text, so "  ab" enables Next, while Button6 then trims it to
        ' "ab".
        If Len(TextBox1.Text) < 4 Then
            Button2.Enabled = False
        Else
            Button2.Enabled = True
        End If
    End Sub



    Public Sub New()
        ' This runs before InitializeComponent, so this form's controls do not exist yet.
        SpracheUmschalten(GInt_Sprache, Hauptmenue_MDIForm.NotifyIcon1)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This must follow InitializeComponent because it styles the controls created there.
        FarbenFestlegen()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub FarbenFestlegen()
        ' ++++ Double Buffering ein (reduziert Flackern)
        Me.DoubleBuffered = True  ' ++++
        Me.Opacity = Opacity_auslesen() ' ++++
        ButtonAnpassung(Button1, FormArt.Normal_32, True)
        ButtonAnpassung(Button2, FormArt.Normal_32, True)
        ButtonAnpassung(Button3, FormArt.Normal_32, True)
        ButtonAnpassung(Button4, FormArt.Normal_32, True)
        ButtonAnpassung(Button5, FormArt.Normal_32, True)
        ButtonAnpassung(Button6, FormArt.Normal_32, True)
        ButtonAnpassung(Button7, FormArt.Normal_32, True)
        ButtonAnpassung(Button8, FormArt.Normal_32, True)
        ButtonAnpassung(Button9, FormArt.Normal_32, True)
        ButtonAnpassung(Button10, FormArt.Normal_32, True)
        ButtonAnpassung(Button11, FormArt.Normal_32, True)
        ButtonAnpassung(Button12, FormArt.Normal_32, True)
        ButtonAnpassung(Button13, FormArt.Normal_32, True)
        ButtonAnpassung(Button14, FormArt.Normal_32, True)
        ButtonAnpassung(Button15, FormArt.Normal_32, True)
        HintergrundAnpassungForm(Me, FormArt.Normal_32)
        SchriftanpassungenAlle(Me, FormArt.Normal_32)
        ListBoxAnpassung(List2, True, FormArt.Normal_32, BorderStyle.None, FormName.Normal)
        TitelAnpassung(lblTitel, FormArt.Normal_32)
        Tablet_Label_PfadInfo(PfadInfo)
        Label1.ForeColor = Tablet_ForeColor_Hervorheben()
    End Sub

    Private Sub Mandanten_anlegen_Assistent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Info_Zeile("INFO", "neuen Mandanten anlegen", "", False)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Benutzer_anlegen")
        ' All panels are hidden first so that only the start panel is shown.
        Fenster_unsichtbar()
        PanAssistentStart.Visible = True
        PanAssistentStart.BringToFront()
        VerzeichnisseAuflisten1.FormArt = FormArt.Normal_32
        ' This replaces the designer's "c:\" with the user's documents folder.
        VerzeichnisseAuflisten1.Verzeichnis = QualifyPath(Environment.GetFolderPath(Environment.SpecialFolder.Personal))
    End Sub

    Sub Fenster_unsichtbar()
        PanAssistentStart.Visible = False
        PanBenutzerFestlegen.Visible = False
        PanPfad.Visible = False
        PanBenutzerInformationen.Visible = False
        PanBuchungsjahr.Visible = False
        PanAnlegenFertig.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PanBenutzerFestlegen.Visible = False
        PanPfad.Visible = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        PanPfad.Visible = False
        PanBenutzerFestlegen.Visible = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim MStr_Pfad_neu As String
        PanPfad.Visible = False
        MStr_Pfad = VerzeichnisseAuflisten1.Verzeichnis
        ' If the path test fails, the user stays on the path step.
        If Pfad_Test(MStr_Pfad, False) Then
            MStr_Mandant = Trim(TextBox1.Text)
            ' Names longer than 30 characters are cut, so a 35-character name gives a 30-character
            ' folder.
            MStr_Mandant = LeftS(MStr_Mandant, 30)
            MStr_Pfad_neu = MStr_Pfad
            ' Appends a separator only if none is there: "C:\Daten" becomes "C:\Daten\Meier", not
            ' "C:\DatenMeier".
            If RightS(MStr_Pfad_neu, 1) <> "\" Then
                MStr_Pfad_neu = MStr_Pfad_neu & "\"
            End If
            MStr_Pfad_neu = MStr_Pfad_neu & MStr_Mandant
            ' An existing folder is reused without a message, and Pfade_Setzen runs only for a
            ' newly created one. If creation fails, the error is shown and the wizard still moves
            ' on.
            If My.Computer.FileSystem.DirectoryExists(MStr_Pfad_neu) = False Then
                Try
                    My.Computer.FileSystem.CreateDirectory(MStr_Pfad_neu)
                    Agenten_Speak("Pfad anlegen", "Der Pfad " & MStr_Pfad_neu & " wurde angelegt.", True, True, AgentenSpeakIcons.Standard_32)
                    Pfade_Setzen(MStr_Pfad_neu, Hauptmenue_MDIForm.NotifyIcon1)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Mandanten-Pfad anlegen", ex, ex.Message, True, True, False)
                End Try
            End If
            PanBenutzerInformationen.Visible = True
            TxtNachname.Focus()
        Else
            Agenten_Speak("Pfadeingabe", "Sie müssen einen korrekten Pfad eingeben", True, True, AgentenSpeakIcons.Error_32)
            PanPfad.Visible = True
        End If
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        PanBenutzerInformationen.Visible = False
        PanPfad.Visible = True
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        PanBenutzerInformationen.Visible = False
        ' The booking-year step follows; its Button10 registers the client with the year in Text5.
        PanBuchungsjahr.Visible = True
        Stammdaten_uebernehmen()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        PanBuchungsjahr.Visible = False
        PanBenutzerInformationen.Visible = True
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Setting Text lets the NumericUpDown parse it within its range of 1900 to 3000.
        Text5.Text = Format(Now, "yyyy")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            Dim MStr_INI_Mandant_Temp, MStr_Mandant_Pfad_Temp As String
            Dim Mandant_Daten As Mandant_Stamm
            ' Disabled while registering to block a second click. The catch does not re-enable it,
            ' so after an exception the button stays disabled.
            Button10.Enabled = False
            ' At most seven clients per session count, numbered 1 to 7. The counter is raised
            ' before anything is saved, so an exception later in this block still uses up a
            ' number.
            If GInt_neue_Mandanten < 7 Then
                GInt_neue_Mandanten += 1
                MInt_Mandant_Nr = GInt_neue_Mandanten
                Mandant_Daten = Nothing
                Mandant_Daten.MANDANTEN_PFAD = MStr_Pfad
                ' This uses the same 30-character cut as the folder name in Button6_Click, so the
                ' stored name and the folder name match.
                Mandant_Daten.MANDANTEN_NAME = LeftS(Trim(MStr_Mandant), 30)
                Mandant_Daten.MANDANTEN_ZUSATZINFO = Trim(TextBox2.Text)
                ' ----- In Berwertung übertragen
                MandantListe(MInt_Mandant_Nr) = Mandant_Daten
                Mandant_speichern(Mandant_Daten, MInt_Mandant_Nr)
                GStr_Mandanten_Anlegen_Jahr = Text5.Text
                GBoo_Mandanten_Anlegen = True
                GStr_Mandant_Name = MandantListe(MInt_Mandant_Nr).MANDANTEN_NAME
                GMandant.INI_Mandant = INI_Mandant_suche(MInt_Mandant_Nr)
                MStr_INI_Mandant_Temp = "Mandant-" & MandantListe(MInt_Mandant_Nr).MANDANTEN_NAME & "-"
                MStr_Mandant_Pfad_Temp = Helper.Trim(MandantListe(MInt_Mandant_Nr).MANDANTEN_PFAD) + "\" + Helper.Trim(MandantListe(MInt_Mandant_Nr).MANDANTEN_NAME)
                Parameter_Pfade_laden(MStr_Mandant_Pfad_Temp, Hauptmenue_MDIForm.NotifyIcon1)

                ' ----- Aktive Mandant anlegen
                Mandant_Anlegen(MInt_Mandant_Nr)
                ' The form fields are copied again after Mandant_Anlegen, so T_STAMMDATEN holds
                ' the entered values when Parameter_speichern_Stammdaten runs.
                Stammdaten_uebernehmen()
                ' For example, "C:\Daten" + "\" + "Meier" gives "C:\Daten\Meier", and the check
                ' below makes it "C:\Daten\Meier\".
                GMandant.Datenpfad = Helper.Trim(MandantListe(MInt_Mandant_Nr).MANDANTEN_PFAD) + "\" + GStr_Mandant_Name
                ' ----- Pfad enthält einen "\" anschliesendend ?
                If RightS(GMandant.Datenpfad, 1) <> "\" Then
                    GMandant.Datenpfad += "\"
                End If
                Parameter_speichern_Stammdaten(Hauptmenue_MDIForm.NotifyIcon1)
                PanBuchungsjahr.Visible = False
                PanAnlegenFertig.Visible = True
                GBoo_Mandanten_Anlegen = True
            Else
                MsgBox("Die max. Anzahl von Benutzern (" & Str(7) & ") ist erreicht.")
            End If
            Button10.Enabled = True
        Catch ex As Exception
            FIMANFehler.Anzeige(Hauptmenue_MDIForm.NotifyIcon1, Konstanten.Programmname(), "ERROR", "Mandanten_anlegen_Assistent:Button10_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Sub Stammdaten_uebernehmen()
        ' +++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' ++++++++ Stammdaten übernehmen
        T_STAMMDATEN.name1 = TxtNachname.Text
        T_STAMMDATEN.NAME2 = TxtVorname.Text
        T_STAMMDATEN.STRAßE = TextBox6.Text
        T_STAMMDATEN.PLZ = TextBox7.Text
        T_STAMMDATEN.Ort = TextBox8.Text
        T_STAMMDATEN.TELEFON = TextBox9.Text
        T_STAMMDATEN.TELEFAX = TextBox10.Text
        T_STAMMDATEN.E_MAIL = TxtMail.Text
        ' Stored as an OLE Automation date, where 30.12.1899 is 0.
        T_STAMMDATEN.GEBURTSTAG = DateTimePicker1.Value.ToOADate
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.Close()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        PanAnlegenFertig.Visible = False
        PanBenutzerInformationen.Visible = True
    End Sub

    Private Sub Text5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text5.ValueChanged
        ' These locals shadow the class fields of the same names, so this handler never changes
        ' the fields Button10 saves.
        Dim MStr_Mandant, MStr_Pfad, MStr_Jahr As String
        MStr_Mandant = TextBox1.Text
        MStr_Pfad = VerzeichnisseAuflisten1.Verzeichnis
        ' For example, a Value of 2024 gives the string "2024".
        MStr_Jahr = Trim(Val(Text5.Value))
        If RightS(MStr_Pfad, 1) <> "\" Then
            MStr_Pfad = MStr_Pfad & "\"
        End If

        ' This drops one trailing backslash so the year path below has no doubled separator.
        If RightS(MStr_Mandant, 1) = "\" Then
            MStr_Mandant = LeftS(MStr_Mandant, Len(MStr_Mandant) - 1)
        End If

        If UCase(Dir(MStr_Pfad & MStr_Mandant & "\" & Trim(MStr_Jahr), FileAttribute.Directory)) = UCase(Trim(MStr_Jahr)) Then
            Button10.Visible = True
            Button10.Enabled = True
        Else
            Button10.Visible = True
            Button10.Enabled = True
        End If
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Benutzer_anlegen")
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Offline_Hilfe_anzeigen()
    End Sub

    Private Sub VerzeichnisseAuflisten1_Click(sender As Object, e As EventArgs) Handles VerzeichnisseAuflisten1.Click

    End Sub
End Class
