Imports System.IO
Imports FIMAN

' Clients and settings keep what the user enters: the client list of Mandanten Auswahl, its data
' path dialog, allgemeine Vorgaben, the access password, the Logging list and Auf einen Blick.
Public Class MandantenEinstellungenTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Private Shared ReadOnly F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(M As TestMandant)
        Zugriffe_Modul.User_Grundanlage()
        ' The licence notice was accepted at the first start (settings reloaded by a test set it again).
        FIMANParameter.GBoo_Lizenz_Anzeige = False
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    ' The clicked client of the profi list is the one shown; its changed remark is kept.
    <Fact>
    Public Sub Mandant_aendern_zeigt_und_speichert_den_geklickten_Mandanten()
        For i = 0 To 7
            FIMANMandant.Mandant_speichern(New Mandant_Stamm With {.MANDANTEN_NAME = If(i < 2, "Mandant" & i, ""), .MANDANTEN_PFAD = Path.GetTempPath(), .MANDANTEN_ZUSATZINFO = ""}, i)
        Next
        Dim A = F.Mandanten_Auswahl
        ' On opening, the year folders of the first client's folder are listed.
        Dim Jahr0 = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Mandant0", "2023"))
        A.Show()
        Jahr0.Delete()
        Assert.Contains("2023", A.LbJahreProfi.Items.Cast(Of String))
        A.LbMandantenProfi.SelectedIndex = 1
        ' Its year folder is offered in the profi year list.
        Dim Jahr = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Mandant1", "2024"))
        Klick(A, "List1_Click")
        Jahr.Delete()
        Assert.Equal("Mandant1", A.TxtBenutzer.Text)
        Assert.Contains("2024", A.LbJahreProfi.Items.Cast(Of String))
        A.TxtAnmerkungen.Text = "geändert"
        A.BtnProfiAendern.PerformClick()
        FIMANMandant.Mandantenliste_laden()
        Assert.Equal("geändert", FIMANMandant.MandantListe(1).MANDANTEN_ZUSATZINFO)
        Assert.Equal("", FIMANMandant.MandantListe(0).MANDANTEN_ZUSATZINFO)

        ' Datenpfad wählen starts at the path in the box and takes the folder chosen there.
        Dim Ordner = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Ordner)
        A.TxtPfad.Text = Path.GetTempPath()
        Meldung.MitDialog(Sub(Fo)
                      Dim P = TryCast(Fo, Einstellungen_Pfadauswahl)
                      If P Is Nothing Then Exit Sub
                      P.VerzeichnisseAuflisten1.Verzeichnis = P.VerzeichnisseAuflisten1.Verzeichnis & Path.GetFileName(Ordner)
                      P.btnUebernehmen.PerformClick()
                  End Sub, Sub() Klick(A, "Button7_Click"))
        Assert.Equal(Helper.QualifyPath(Ordner), A.TxtPfad.Text)
    End Sub

    ''' <summary>The eight client slots in a new folder: Anzahl named "Mandant0" …, the rest empty; each slot's folder holds a database file.</summary>
    Private Shared Function Mandanten_mit_Ordnern(Anzahl As Integer) As String
        Dim Pfad = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        For i = 0 To 7
            FIMANMandant.Mandant_speichern(New Mandant_Stamm With {.MANDANTEN_NAME = If(i < Anzahl, "Mandant" & i, ""), .MANDANTEN_PFAD = Pfad, .MANDANTEN_ZUSATZINFO = ""}, i)
            File.WriteAllText(Directory.CreateDirectory(Pfad & "Mandant" & i).FullName & "/FIMAN.SDF", "")
        Next
        Return Pfad
    End Function

    ' Löschen takes the client off the list; with its files ("Ja") its folder goes too, without ("Nein") it stays.
    ' Datenpfad wählen: a folder that doesn't exist is refused, and closing the window then leaves the path in the box.
    <Fact>
    Public Sub Datenpfad_abgelehnt_und_geschlossen_laesst_den_Pfad()
        Dim A = F.Mandanten_Auswahl
        A.Show()
        A.TxtPfad.Text = Path.GetTempPath()
        Dim Erledigt = False
        Meldung.MitDialog(Sub(Fo)
                      Dim P = TryCast(Fo, Einstellungen_Pfadauswahl)
                      If P Is Nothing OrElse Erledigt Then Exit Sub
                      Erledigt = True
                      P.VerzeichnisseAuflisten1.Verzeichnis = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
                      P.btnUebernehmen.PerformClick()
                      P.Close()
                  End Sub, Sub() Klick(A, "Button7_Click"))
        Assert.Equal(Path.GetTempPath(), A.TxtPfad.Text)
    End Sub

    <Fact>
    Public Sub Mandant_loeschen_mit_und_ohne_Dateien()
        Dim Pfad = Mandanten_mit_Ordnern(3)
        Dim A = F.Mandanten_Auswahl
        A.Show()
        For Each Antwort In {DialogResult.Yes, DialogResult.No}
            A.LbMandantenProfi.SelectedIndex = 1
            Klick(A, "List1_Click")
            Dim Name = FIMANMandant.MandantListe(1).MANDANTEN_NAME
            Dim Antworten As New Queue(Of DialogResult)({DialogResult.Yes, Antwort})
            Meldung.MitDialog(Sub(Fo) If Fo.Tag Is Nothing Then Fo.Tag = 1 : Fo.DialogResult = Antworten.Dequeue(), Sub() A.BtnProfiLoeschen.PerformClick())
            FIMANMandant.Mandantenliste_laden()
            Assert.DoesNotContain(Name, FIMANMandant.MandantListe.Select(Function(M) M.MANDANTEN_NAME))
            Assert.Equal(Antwort = DialogResult.No, Directory.Exists(Pfad & Name))
        Next
        ' An empty slot (now slot 1) has no folder of its own: deleting it with its files removes none.
        A.LbMandantenProfi.SelectedIndex = 1
        Klick(A, "List1_Click")
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() A.BtnProfiLoeschen.PerformClick())
        Assert.True(Directory.Exists(Pfad & "Mandant0"))
    End Sub

    ' The beginner list (Fortsetzen): its empty row after a picked client deletes nothing, Ja to both
    ' questions; a client picked there goes with its folder, the other stays.
    <Fact>
    Public Sub Einsteiger_Loeschen_leere_Zeile_loescht_keinen_Mandanten()
        Dim Pfad = Mandanten_mit_Ordnern(2)
        Dim A = F.Mandanten_Auswahl
        A.Show()
        Klick(A, "CommandLink2_Click")
        Dim Waehlen = Sub(Zeile As Integer)
                          A.LvBenutzer.SelectedItems.Clear()
                          A.LvBenutzer.Items(Zeile).Selected = True
                          Klick(A, "LvBenutzer_Click")
                      End Sub
        Waehlen(1)
        For Each Zeile In {2, 1}
            Waehlen(Zeile)
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() Klick(A, "Button11_Click"))
            FIMANMandant.Mandantenliste_laden()
            Assert.Equal(Zeile = 2, FIMANMandant.MandantListe.Any(Function(M) M.MANDANTEN_NAME = "Mandant1"))
            Assert.Equal(Zeile = 2, Directory.Exists(Pfad & "Mandant1"))
            Assert.True(Directory.Exists(Pfad & "Mandant0"))
        Next
    End Sub

    ' OK on allgemeine Vorgaben keeps the number shown as "10.000", a VAT rate typed as "7,50" and the standard time, shown again on reopening.
    <Fact>
    Public Sub Allgemeine_Vorgaben_behalten_die_Adressenzahl()
        FIMANMandant.GStr_Mandant_Name = FIMANMandant.GMandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Nothing)
        FIMANAdresse.Max_Darstellung_Adressen = 10000
        FIMANParameter.Parameter_speichern(Nothing, FIMANDatenbank.GSQLServer)
        Dim V As New Einstellungen_allgemeine_Vorgaben
        Dim Fenster As New Form
        Fenster.Controls.Add(V)
        Fenster.Show()
        Assert.Equal("10.000", V.Text19.Text)
        V.TxtMwStSatzErmaessigt.Text = "7,50"
        V.Text1.Text = "09:30"
        V.btnOK.PerformClick()
        Dim Wieder As New Einstellungen_allgemeine_Vorgaben
        Fenster.Controls.Add(Wieder)
        Assert.Equal("09:30", Wieder.Text1.Text)
        Assert.Equal(10000.0, FIMANAdresse.Max_Darstellung_Adressen)
        Assert.Equal(7.5, FIMANParameter.Get_Parameter_Mandant_DB("MWST_2", 0.0, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
    End Sub

    ' A password set for the selected user is stored, and the login asks for it.
    <Fact>
    Public Sub Zugriffscode_speichert_das_Kennwort_des_gewaehlten_Benutzers()
        Dim Z = F.Zugriffsberechtigungen_festlegen2
        Z.Show()
        Z.TabControl1.SelectedTab = Z.TabPage1
        Assert.False(Z.roCommand4.Enabled)
        Z.LbBenutzer.SelectedIndex = 0
        Klick(Z, "ListBox1_Click")
        Meldung.MitDialog(Sub(Fo)
                      If TypeOf Fo IsNot ZugriffsKennwort_setzen_Form Then Exit Sub
                      For Each T In Fo.Controls.OfType(Of TextBox)()
                          T.Text = "geheim"
                      Next
                      Fo.AcceptButton.PerformClick()
                  End Sub, Sub() Z.roCommand4.PerformClick())
        Z.BtnSichern.PerformClick()
        ' The booking year keeps the password that its loading asks for.
        Assert.Equal("geheim", FIMANBuchungsjahr.ReadListe(FIMANParameter.GStr_BuchungsJahr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("KENNWORT"))
        Assert.Equal("geheim", INIFile.Auslesen("Zugriffe", "Kennwort_1", "", 1))
        Assert.True(Zugriffe_Modul.KennwortCheck(Zugriffe_Modul.T_Code(1).BENUTZERNAME, "geheim"))
        Assert.False(Zugriffe_Modul.KennwortCheck(Zugriffe_Modul.T_Code(1).BENUTZERNAME, ""))
    End Sub

    ' A new user with a password: Weiter shows the start page again, and Sichern stores the user.
    <Fact>
    Public Sub Neuer_Benutzer_mit_Kennwort_wird_gesichert()
        Dim Z = F.Zugriffsberechtigungen_festlegen2
        Z.Show()
        Z.TabControl1.SelectedTab = Z.TabPage1
        Z.roCommand2.PerformClick()
        Z.Text6.Text = "Neuling"
        Z.Text4.Text = "geheim"
        Z.Text5.Text = "geheim"
        Z.BtnWeiter.PerformClick()
        Assert.True(Z.panStart.Visible)
        Z.BtnSichern.PerformClick()
        Assert.Equal("Neuling", INIFile.Auslesen("Zugriffe", "Benutzer_" & Zugriffe_Modul.GInt_User_Anzahl, "", 1))
    End Sub

    ' Abbrechen drops a new user and a switched password option.
    <Fact>
    Public Sub Abbrechen_verwirft_neuen_Benutzer_und_Kennwortabfrage()
        Dim Z = F.Zugriffsberechtigungen_festlegen2
        Z.Show()
        Dim Anzahl = Zugriffe_Modul.GInt_User_Anzahl
        Dim Abfrage = Zugriffe_Modul.GBoo_KennwortAbfrage
        Z.TabControl1.SelectedTab = Z.TabPage1
        Z.roCommand2.PerformClick()
        Z.Text6.Text = "Verworfen"
        Z.BtnWeiter.PerformClick()
        Klick(Z, If(Abfrage, "RadioButton2_Click", "RadioButton1_Click"))
        Z.BtnAbbrechen.PerformClick()
        Assert.Equal(Anzahl, Zugriffe_Modul.GInt_User_Anzahl)
        Assert.Equal(Abfrage, Zugriffe_Modul.GBoo_KennwortAbfrage)
    End Sub

    ' Aktualisieren on the Logging tab lists the day's log entries.
    <Fact>
    Public Sub Logging_listet_die_Eintraege_des_Tages()
        FIMANParameter.GBoo_Info_Zeile_Log = True
        HelperModul.Info_Zeile("INFO", "Testeintrag Logging", "", False)
        ModulAufrufe.Logging_Aufrufen()
        Logging_Modul.Logging_Auswertung(Auswahl.E20AKTUALISIEREN, "Testeintrag", Now.Date, F.Logging.LvLogging)
        Assert.NotEmpty(F.Logging.LvLogging.Items)
    End Sub

    ' Auf einen Blick: Ändern stores the note, Assistent opens the assistant.
    <Fact>
    Public Sub Auf_einen_Blick_Notiz_und_Assistent()
        F.Auf_einen_Blick.Show()
        F.Auf_einen_Blick.metNotizen.Text = "Notiz vom Test"
        Auf_einen_Blick_Modul.AufEinenBlick_Ribbon_Auswertung(Auswahl.E3AENDERN)
        Assert.Equal("Notiz vom Test", FENROLOR.FENROLORSettings.SettingAuslesen("Notiz", New Helper.StringInt With {.Text = ""}, "", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant).Text)
        Auf_einen_Blick_Modul.AufEinenBlick_Ribbon_Auswertung(Auswahl.E21ASSISTENT)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(Fo) TypeOf Fo Is AssistentAllgemein)
    End Sub

    ' Löschen pressed twice after picking a user removes that user alone.
    <Fact>
    Public Sub Benutzer_loeschen_entfernt_nur_den_gewaehlten()
        Dim Z = F.Zugriffsberechtigungen_festlegen2
        Z.Show()
        Z.TabControl1.SelectedTab = Z.TabPage1
        For Each Name In {"Erster", "Zweiter"}
            Z.roCommand2.PerformClick()
            Z.Text6.Text = Name
            Z.BtnWeiter.PerformClick()
        Next
        Dim Anzahl = Zugriffe_Modul.GInt_User_Anzahl
        Z.LbBenutzer.SelectedIndex = Anzahl - 2
        Klick(Z, "ListBox1_Click")
        Z.roCommand1.PerformClick()
        Z.roCommand1.PerformClick()
        Assert.Equal(Anzahl - 1, Zugriffe_Modul.GInt_User_Anzahl)
        Assert.Equal("Zweiter", Zugriffe_Modul.T_Code(Anzahl - 1).BENUTZERNAME)
    End Sub

End Class
