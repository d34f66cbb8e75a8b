Imports FIMAN

' Extras, Stammdaten and Termine: each menu opener shows its screen inside the main window.
Public Class ExtrasTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Public Sub New(M As TestMandant)
        Lizenz_Modul.Lizenz_Laden()
        Zugriffe_Modul.User_Grundanlage()
        FIMANParameter.GBoo_Info_Zeile_Log = True
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    Private Shared Function Offen(Name As String) As Boolean
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = Name AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub Menue_oeffnet_Rentensimulation_Script_Rechner_Wiki_Stammdaten_Termine()
        FIBU_Modul.Rentensimulation_aufrufen(Nothing)
        Assert.True(Offen("RentenSimulation"))
        ScriptEditorModul.ScriptEditor_aufrufen()
        Assert.True(Offen("ScriptEditor"))
        ModulAufrufe.TaschenRechner_aufrufen()
        Assert.True(Offen("TaschenRechner"))
        FIBU_Modul.Wiki_aufrufen(Nothing)
        Assert.True(Offen("Wiki"))
        Stammdat_Modul.StammDaten_aufrufen()
        Assert.True(Offen("Stammdaten_Verwaltung"))
        Termine_Modul.Termine_aufrufen()
        Assert.True(Offen("TerminVerwaltung"))
    End Sub

    <Fact>
    Public Sub Zugriffscode_ueber_10_oeffnet_nichts()
        Zugriffe_Modul.GInt_ZugangsBerechtigungs_Code_Nr = 11
        Try
            Stammdat_Modul.StammDaten_aufrufen()
            Termine_Modul.Termine_aufrufen()
            Assert.False(Offen("Stammdaten_Verwaltung") OrElse Offen("TerminVerwaltung"))
        Finally
            Zugriffe_Modul.GInt_ZugangsBerechtigungs_Code_Nr = 0
        End Try
    End Sub

End Class
