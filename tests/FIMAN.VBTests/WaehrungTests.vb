Imports FIMAN

' Amounts kept in another currency than the euro, in classes that no screen of the program reaches.
Public Class WaehrungTests
    Implements IClassFixture(Of TestMandant)

    Private ReadOnly M As TestMandant

    Public Sub New(M As TestMandant)
        Me.M = M
    End Sub

    ' A loan kept in DM (factor 1,95583): its amounts come back after the read loan is saved again.
    <Fact>
    Public Sub Kredit_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim Kredit = Function() FIMANKredit.readListe(M.Server, M.Mandant).Single(Function(K) K.BANK = "Bank DM")
            Try
                Assert.True(New FIMANKredit With {.BANK = "Bank DM", .VERTRAGSART = "", .Vertragsinformationen = "", .Konto = "", .VertragsNR = "", .Waehrung = "DM",
                    .BETRAG = 500, .JA_BEITRAG = 6000, .KREDITSUMME = 100000, .ANFANGS_TILGUNG = 2000, .VON = Now, .BIS = Now}.Add(M.Server, M.Mandant))
                Assert.True(Kredit().Change(M.Server, M.Mandant))
                Dim Gelesen = Kredit()
                Assert.Equal({500.0, 6000.0, 100000.0, 2000.0}, {Gelesen.BETRAG, Gelesen.JA_BEITRAG, Gelesen.KREDITSUMME, Gelesen.ANFANGS_TILGUNG}.Select(Function(X) Math.Round(X, 6)))
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From Kredit WHERE BANK = 'Bank DM'", M.Server, M.Mandant)
            End Try
        End Sub)
    End Sub

End Class
