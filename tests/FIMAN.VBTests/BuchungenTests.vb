Imports System.IO
Imports FIMAN

Public Class BuchungenTests
    Implements IClassFixture(Of TestMandant)

    Private ReadOnly M As TestMandant

    Public Sub New(Mandant As TestMandant)
        M = Mandant
    End Sub

    Private Function Fehlerlog() As String
        Dim f = Directory.GetFiles(M.Verzeichnis, "*", SearchOption.AllDirectories)
        Dim s = ""
        For Each x In f
            If x.ToLower.Contains("fehler") Or x.ToLower.EndsWith(".log") Or x.ToLower.EndsWith(".txt") Then s &= x & ":" & File.ReadAllText(x) & vbLf
        Next
        Return s
    End Function

    <Fact>
    Public Sub Probe()
        FIMANParameter.GBoo_Info_Zeile_Log = True
        User_Grundanlage()
        FIBU_Modul.BuchungsJahr_LadenDB(0, "2024", M.Verzeichnis, M.Server, New ListView, False)
        Dim n = 0
        For j = 0 To 9 : For i = 0 To 330
                If FIMANKontenplan.KontoDB(i, j) IsNot Nothing AndAlso FIMANKontenplan.KontoDB(i, j).Konto_belegt = 1 Then n += 1
            Next : Next
        Console.WriteLine("Konten: " & n & " Abschluss " & GInt_AbSchluss)
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Console.WriteLine("Combo: " & FIMAN.My.MyProject.Forms.Buchen_Eingabe.CboKontoSollErstellung.Items.Count)
        Console.WriteLine(Fehlerlog())
    End Sub
End Class
