Imports System.IO
Imports FIMAN

' The program keeps its current client and database in shared fields: test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A new client (Mandant) in a temporary folder, with its SQL Server Compact database created as the
' database wizard creates it, and set as the program's current client and database. Test classes
' share one per class (IClassFixture).
Public Class TestMandant
    Implements IDisposable

    Public ReadOnly Verzeichnis As String
    Public ReadOnly Server As SQLDatenbank
    Public ReadOnly Mandant As FIMANMandant

    Public Sub New()
        Verzeichnis = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(Verzeichnis)
        Server = New SQLDatenbank With {.SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, .Zugriffsart = ENUM_DB.SQLCompact, .DateiPfad = Verzeichnis, .Dateiname = "FIMAN"}
        Mandant = New FIMANMandant With {.Name = "Test", .Datenpfad = Verzeichnis, .Boot_EigeneDateien = Verzeichnis, .ProgrammName = "FIMANTest", .ProgrammNameZusatz = ""}
        FIMANDatenbank.Create_DB_SQLCompact(Verzeichnis, "FIMAN", Server)
        FIMANCreateDatenbank.Datenbank_Check(Server, True, "24.04.22.2061", "Test", Mandant, "2024")
        FIMANDatenbank.GSQLServer = Server
        FIMANMandant.GMandant = Mandant
        FIMANParameter.GStr_BuchungsJahr = "2024"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Verzeichnis, True)
        Catch
        End Try
    End Sub

End Class
