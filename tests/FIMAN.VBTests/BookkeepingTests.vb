Imports System.Reflection
Imports System.Collections.Generic

' Rules of the group-B calculators and bookkeeping helpers, called in the program FIMAN
' (needs the program in the build, as FormResourcesTests).
Public Class BookkeepingTests

    Private Shared Function Aufruf(Typ As String, Methode As String, ParamArray Werte() As Object) As Object
        Return Assembly.Load("FIMAN").GetType(Typ, True).GetMethod(Methode, BindingFlags.Public Or BindingFlags.Static).Invoke(Nothing, Werte)
    End Function

    <Fact>
    Public Sub Skonto_2Prozent_10_30Tage()
        Dim r = CType(Aufruf("FIMAN.BWL_SkontoBerechnung", "Skonto_berechnen", 1000.0, 2.0, 10, 30), Double())
        Assert.Equal(20.0, r(0), 2)
        Assert.Equal(980.0, r(1), 2)
        Assert.Equal(36.73, r(2), 2)
    End Sub

    <Fact>
    Public Sub Skonto_ohne_Zielspanne_kein_Zins()
        Dim r = CType(Aufruf("FIMAN.BWL_SkontoBerechnung", "Skonto_berechnen", 500.0, 3.0, 30, 30), Double())
        Assert.Equal(0.0, r(2))
    End Sub

    <Fact>
    Public Sub Darlehen_zinsfrei_in_einem_Jahr_getilgt()
        Dim l = CType(Aufruf("FIMAN.DarlehensEntwicklung", "Entwicklung", 1200.0, 0.0, 100.0), List(Of Double()))
        Assert.Single(l)
        Assert.Equal(1200.0, l(0)(1), 2)
        Assert.Equal(0.0, l(0)(2), 2)
    End Sub

    <Fact>
    Public Sub Darlehen_Rate_unter_Zins_keine_Zeilen()
        Dim l = CType(Aufruf("FIMAN.DarlehensEntwicklung", "Entwicklung", 100000.0, 6.0, 400.0), List(Of Double()))
        Assert.Empty(l)
    End Sub

    <Fact>
    Public Sub Kontokorrent_Guthaben_und_Soll()
        Dim b As New List(Of KeyValuePair(Of Date, Double)) From {
            New KeyValuePair(Of Date, Double)(New Date(2024, 1, 1), 1000.0),
            New KeyValuePair(Of Date, Double)(New Date(2024, 7, 1), -1500.0),
            New KeyValuePair(Of Date, Double)(New Date(2025, 1, 5), 99.0)}
        Dim r = CType(Aufruf("FIMAN.KontoKorrent_Berechnung", "Zinsen_berechnen", b, New Date(2024, 12, 31), 1.0, 10.0), Double())
        Assert.Equal(Math.Round(1000.0 * 182 / 36000, 2), r(0))
        Assert.Equal(Math.Round(500.0 * 183 * 10 / 36000, 2), r(1))
    End Sub

    <Fact>
    Public Sub Buchungsquelle_Text_kennt_die_Quellen()
        Assert.Equal("NormalBuchung", Aufruf("FIMAN.FIBU_Modul", "Buchungsquelle_Text", 1))
        Assert.Equal("SBK", Aufruf("FIMAN.FIBU_Modul", "Buchungsquelle_Text", 10))
        Assert.Equal("", Aufruf("FIMAN.FIBU_Modul", "Buchungsquelle_Text", 99))
    End Sub

End Class
