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

End Class
