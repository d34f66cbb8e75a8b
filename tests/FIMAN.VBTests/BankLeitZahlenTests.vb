Imports System.IO
Imports FIMAN

' Bankleitzahlen: rows written into a fresh database, or imported from a file, are found again by bank code and by BIC.
Public Class BankLeitZahlenTests

    <Fact>
    Public Sub SucheNachBLZUndBIC()
        In_neuer_Datenbank(Sub(Server, Mandant, Verzeichnis)
            Bank(Server, Mandant, "10020030", "TESTDEBBXXX", "Testbank Berlin")
            Bank(Server, Mandant, "20030040", "MUSTDEHHXXX", "Musterbank Hamburg")

            Dim Suche As New FIMANBankleitzahlen
            Assert.True(Suche.Find("20030040", 0, Server, Mandant))
            Assert.Equal("Musterbank Hamburg", Suche.bzBezeichnung)
            Assert.True(Suche.FindBIC("TESTDEBBXXX", Server, Mandant))
            Assert.Equal("10020030", Suche.bzBLZ)
            Assert.False(New FIMANBankleitzahlen().Find("99999999", 0, Server, Mandant))
        End Sub)
    End Sub

    <Fact>
    Public Sub ImportNimmtDieGanzeBLZ()
        In_neuer_Datenbank(Sub(Server, Mandant, Verzeichnis)
            File.WriteAllText(Verzeichnis & "blz.txt", "30040050;Importbank Bonn;Importbank;53111;Bonn;;" & vbCrLf)

            Assert.True(New FIMANBankleitzahlen With {.bzBIC = "", .bzGUELTIGBIS = Date.Today}.Importieren(Verzeichnis & "blz.txt", Server, Mandant))
            Dim Suche As New FIMANBankleitzahlen
            Assert.True(Suche.Find("30040050", 0, Server, Mandant))
            Assert.Equal("Importbank Bonn", Suche.bzBezeichnung)
        End Sub)
    End Sub

    ' A fresh SQL Server Compact database in a folder of its own, checked as a new client's is, for the action; the folder is deleted afterwards.
    Private Shared Sub In_neuer_Datenbank(Aktion As Action(Of SQLDatenbank, FIMANMandant, String))
        Dim Verzeichnis As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(Verzeichnis)
        Try
            Dim Server As New SQLDatenbank With {.SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, .Zugriffsart = ENUM_DB.SQLCompact, .DateiPfad = Verzeichnis, .Dateiname = "FIMAN"}
            Dim Mandant As New FIMANMandant With {.Name = "Test", .Datenpfad = Verzeichnis, .Boot_EigeneDateien = Verzeichnis, .ProgrammName = "FIMANTest", .ProgrammNameZusatz = ""}
            Assert.True(FIMANDatenbank.Create_DB_SQLCompact(Verzeichnis, "FIMAN", Server))
            Assert.True(FIMANCreateDatenbank.Datenbank_Check(Server, True, "24.04.22.2061", "Test", Mandant, "2024"))
            Aktion(Server, Mandant, Verzeichnis)
        Finally
            Directory.Delete(Verzeichnis, True)
        End Try
    End Sub

    Private Shared Sub Bank(Server As SQLDatenbank, Mandant As FIMANMandant, BLZ As String, BIC As String, Name As String)
        Assert.True(New FIMANBankleitzahlen With {.bzBLZ = BLZ, .bzBIC = BIC, .bzBezeichnung = Name, .bzKurzbezeichnung = Name,
            .bzPLZ = "10115", .bzOrt = "Berlin", .bzBTX_Kennung = "", .bzGUELTIGBIS = Date.Today}.Add(Server, Mandant))
    End Sub

End Class
