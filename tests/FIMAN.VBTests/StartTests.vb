Imports System.IO
Imports FIMAN

' The first start of a new client, through the program's own start routines (not its screens): start
' values, the client list, the client's folder and its SQL Server Compact database as the database
' wizard creates it; a second start then finds the client and the database.
Public Class StartTests
    Implements IDisposable

    Private ReadOnly Verzeichnis As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
    Private ReadOnly AlterMandant As FIMANMandant = FIMANMandant.GMandant
    Private ReadOnly AlterServer As SQLDatenbank = FIMANDatenbank.GSQLServer

    Public Sub New()
        Directory.CreateDirectory(Verzeichnis)
        ' The client list lives in the registry under Software\<ProgrammName>: a name of its own per test.
        FIMANMandant.GMandant = New FIMANMandant With {.Name = "", .ProgrammName = "FIMANStartTest", .ProgrammNameZusatz = "",
                                                       .Boot_EigeneDateien = Verzeichnis, .Datenpfad = Verzeichnis}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\FIMANStartTest", False)
        FIMANMandant.GMandant = AlterMandant
        FIMANDatenbank.GSQLServer = AlterServer
        Try
            Directory.Delete(Verzeichnis, True)
        Catch
        End Try
    End Sub

    <Fact>
    Public Sub ErsterStartLegtMandantUndDatenbankAn_ZweiterStartFindetBeide()
        FIBU_Global.Main_Grundwerte_Festlegung_Programm()
        Assert.Equal(ENUM_DEMO_STATUS.STATUS2DEMO, GEnu_Demo)

        ' First start: no client yet, so the start assistant leads to Mandanten_anlegen_Assistent.
        FIMANMandant.Mandantenliste_laden()
        Assert.Equal(0, FIMANMandant.GInt_neue_Mandanten)

        ' The client as Mandanten_anlegen_Assistent registers it (slot 1, its folder under the path).
        Dim Neu As New Mandant_Stamm With {.MANDANTEN_NAME = "Muster", .MANDANTEN_PFAD = Verzeichnis, .MANDANTEN_ZUSATZINFO = "Test"}
        FIMANMandant.MandantListe(1) = Neu
        FIMANMandant.Mandant_speichern(Neu, 1)
        FIMANMandant.Mandant_Anlegen(1)
        Dim Datenpfad As String = Verzeichnis & "Muster/"
        Assert.True(Directory.Exists(Datenpfad))
        FIMANMandant.GStr_Mandant_Name = "Muster"
        FIMANMandant.GMandant.Name = "Muster"
        FIMANMandant.GMandant.Datenpfad = Datenpfad

        ' No database stored for the client: FiBu_Datenbank_oeffnen would open the database wizard.
        Dim Server As SQLDatenbank = FIMANParameter.Parameter_Datenbanken_laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), Nothing)
        Assert.Equal(DatenbankFormat.keineDatenbank_0, Server.SQLDatenbankFormat)

        ' The wizard's choice "SQL Server Compact": the file FIMAN.SDF in the client's folder, with its tables.
        Server.SQLDatenbankFormat = DatenbankFormat.SQLCompact_5
        Server.Zugriffsart = ENUM_DB.SQLCompact
        Server.DateiPfad = Datenpfad
        Server.Dateiname = "FIMAN"
        FIMANDatenbank.GSQLServer = Server
        Assert.True(FIMAN_DB.FiBu_DatenbankAnlegen_Compact(Datenpfad, "FIMAN"))
        Assert.True(File.Exists(Datenpfad & "FIMAN.SDF"))
        Assert.True(FIMANDatenbank.TabelleExist("FiBuKONTOAUSZUG", Server))
        FIMANParameter.Parameter_Datenbanken_speichern(Server, Nothing)

        ' Second start: the client list and the client's database settings are read back.
        FIMANMandant.MandantListe(1) = Nothing
        FIMANMandant.Mandantenliste_laden()
        Assert.Equal(1, FIMANMandant.GInt_neue_Mandanten)
        Assert.Equal("Muster", FIMANMandant.MandantListe(1).MANDANTEN_NAME)
        Dim Wieder As SQLDatenbank = FIMANParameter.Parameter_Datenbanken_laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), Nothing)
        Assert.Equal(DatenbankFormat.SQLCompact_5, Wieder.SQLDatenbankFormat)
        Assert.True(File.Exists(Helper.QualifyPath(Wieder.DateiPfad) & Wieder.Dateiname & ".SDF"))
        ' An existing database file is kept, never made anew.
        Assert.False(FIMANDatenbank.Create_DB_SQLCompact(Wieder.DateiPfad, Wieder.Dateiname, Wieder))
    End Sub

    ' Mandanten Auswahl before a client is loaded: the client picked in its list keeps its folder with the
    ' separator, and Server, OK there writes the client's settings back into its own FENROLOR_M.INI unchanged.
    <Fact>
    Public Sub Mandanten_Auswahl_Server_OK_behaelt_die_Datenbank_des_Mandanten()
        Dim Neu As New Mandant_Stamm With {.MANDANTEN_NAME = "Muster", .MANDANTEN_PFAD = Verzeichnis, .MANDANTEN_ZUSATZINFO = "Test"}
        FIMANMandant.MandantListe(1) = Neu
        FIMANMandant.Mandant_speichern(Neu, 1)
        FIMANMandant.Mandant_Anlegen(1)
        ' The client's database as the database wizard stored it.
        FIMANMandant.GMandant.Name = "Muster"
        FIMANMandant.GMandant.Datenpfad = Verzeichnis & "Muster/"
        FIMANParameter.Parameter_Datenbanken_speichern(New SQLDatenbank With {.SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, .Zugriffsart = ENUM_DB.SQLCompact,
                                                                              .DateiPfad = Verzeichnis & "Muster/", .Dateiname = "FIMAN"}, Nothing)
        FIMANMandant.GStr_Mandant_Name = ""
        Dim A = FIMAN.My.MyProject.Forms.Mandanten_Auswahl
        A.Show()
        A.LvBenutzer.Items(1).Selected = True
        Programmfenster.Klick(A, "LvBenutzer_Click")
        Assert.Equal(Verzeichnis & "Muster/", FIMANMandant.GMandant.Datenpfad)
        Meldung.MitDialog(Sub(Fo) CType(Fo, Einstellungen_Datenbanken).btnOK.PerformClick(), Sub() Programmfenster.Klick(A, "btnServer_Click"))
        A.Close()
        Dim Gespeichert = FIMANParameter.Parameter_Datenbanken_laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), Nothing)
        Assert.Equal(DatenbankFormat.SQLCompact_5, Gespeichert.SQLDatenbankFormat)
        Assert.Equal("FIMAN", Gespeichert.Dateiname)
    End Sub

    ' The Start-Assistent closed in its Profi view opens in it again: the module boxes and "Einsteiger-Ansicht"
    ' stand below the ribbon (two rows with its Start tab in front), and Einsteiger-Ansicht brings the tiles back.
    <Fact>
    Public Sub StartAssistent_Profi_Ansicht_zeigt_Modulboxen_unter_dem_Menueband()
        FIBU_Global.StartAssistent_aufrufen()
        Programmfenster.Klick(FIMAN.My.MyProject.Forms.StartAssistent, "CheckBox10_Click")
        FIMAN.My.MyProject.Forms.StartAssistent.Close()
        FIBU_Global.StartAssistent_aufrufen()
        Dim S = FIMAN.My.MyProject.Forms.StartAssistent
        Assert.True(S.ModulProfi.Visible)
        S.Ribbon1.Refresh()                                        ' the ribbon lays out its rows as it is drawn
        For Each Box In {S.CheckBox1, S.CheckBox2, S.CheckBox3, S.CheckBox4, S.CheckBox5}
            Assert.False(S.Ribbon1.Bounds.IntersectsWith(Box.Bounds), Box.Text & " under the ribbon")
            Assert.True(Box.Bottom <= S.ModulProfi.ClientSize.Height, Box.Text & " cut off")
        Next
        Programmfenster.Klick(S, "CheckBox5_Click")
        Assert.False(S.ModulProfi.Visible)
        Assert.True(S.ModulStarter1.Visible)
        S.Close()
    End Sub

    ' Start-Assistent, Benutzer fortsetzen while a booking year is open: after the notice the assistant is shown again.
    <Fact>
    Public Sub StartAssistent_Fortsetzen_bei_offener_FIBU_bleibt_sichtbar()
        FIBU_Global.StartAssistent_aufrufen()
        Dim S = FIMAN.My.MyProject.Forms.StartAssistent
        FIBU_Modul.GBoo_Exist = True
        Try
            Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.OK, Sub() Programmfenster.Klick(S, "RbBenutzerFortsetzen_Click"))
            Assert.True(S.Visible)
        Finally
            FIBU_Modul.GBoo_Exist = False
            S.Close()
        End Try
    End Sub

    ' The licence notice switched off and opened again by its command word shows its box unticked; Annehmen keeps it off.
    <Fact>
    Public Sub Lizenzhinweis_zeigt_die_gespeicherte_Wahl()
        FIMANParameter.GBoo_Lizenz_Anzeige = False
        Dim Angezeigt As Boolean = True
        Meldung.MitDialog(Sub(Fo)
                              Dim L = TryCast(Fo, FENROLOR.LizenzHinweis)
                              If L Is Nothing Then Exit Sub
                              Angezeigt = L.CheckBox5.Checked
                              L.btnAnnehmen.PerformClick()
                          End Sub, Sub() KI.Chat_Eingabe("lizenzhinweis"))
        Assert.False(Angezeigt)
        FIMANParameter.Parameter_Einleitung_laden(Nothing)
        Assert.False(FIMANParameter.GBoo_Lizenz_Anzeige)
    End Sub

End Class

' A year stored with JournalVersion 0 (a record before the journal database) is converted once on
' loading and its record saved again; the client must load again on every later start.
Public Class JahrWiederOeffnenTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Private ReadOnly M As TestMandant

    Public Sub New(M As TestMandant)
        Me.M = M
        Lizenz_Modul.Lizenz_Laden()
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    <Fact>
    Public Sub Jahr_laedt_beim_dritten_Start_ohne_doppelte_Saetze()
        For Zeile = 0 To 330
            For Klasse = 0 To 9
                FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = "", .Kurzzeichen = ""}
            Next
        Next
        FIBU_Modul.BuchungsJahr_speichernDB("2024", True, M.Server)
        FIBU_Modul.Speichern_Datensatz_GrunddatenDB("2024", "JournalVersion", "0", True, M.Server)
        FIMANKontenplan.GInt_Kontenplan_Format = 2
        FIMANParameter.Parameter_speichern_Kontenplan_Format("2024", M.Server)
        FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(M.Server, Nothing)
        Dim Anzahl = FIMANBuchungsjahr.ReadListe("2024", M.Server, M.Mandant).Count

        For Start = 1 To 3
            FIBU_Modul.GBoo_Exist = False
            FIBU_Modul.BuchungsJahr_LadenDB(0, "2024", M.Verzeichnis, M.Server, Nothing, False)
            Dim Jahr = FIMANBuchungsjahr.ReadListe("2024", M.Server, M.Mandant)
            Assert.Equal(Anzahl, Jahr.Count)
            Assert.Equal("1", Jahr("JournalVersion"))
        Next
    End Sub

End Class
