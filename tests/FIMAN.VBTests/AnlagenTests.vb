Imports FIMAN

' Immobilien, Fuhrpark, Lager and the licence entry: in demo the assets openers stop at the licence
' check, and the licence wizard takes no key.
Public Class AnlagenTests
    Implements IDisposable

    Public Sub New()
        Lizenz_Modul.Lizenz_Laden()
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    Private Shared Function Offen(Name As String) As Boolean
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = Name)
    End Function

    <Fact>
    Public Sub Anlagen_Oeffner_stoppen_ohne_Lizenz()
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Lager_Modul.Lager_Verwaltung_aufrufen(Nothing, False)
        Assert.False(Offen("Immobilien_Verwaltung") OrElse Offen("Fahrzeug_Verwaltung") OrElse Offen("Lager_Verwaltung"))
        Assert.False(Lizenz_Modul.GBoo_Lizenz_Anlagen)
    End Sub

    <Fact>
    Public Sub Lizenz_eingeben_nimmt_keinen_Schluessel_an()
        Using F As New Lizenz_Import(True)
            F.Show()
            F.TextBox1.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789=="
            F.btnLizenzcodeWeiter.PerformClick()
            Assert.Equal("", Lizenz_Modul.GStr_Lizenz_Nummer)
        End Using
        Assert.False(Lizenz_Modul.GBoo_Lizenz_Banking OrElse Lizenz_Modul.GBoo_Lizenz_Anlagen OrElse Lizenz_Modul.GBoo_Lizenz_Börse OrElse Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch)
        Assert.Equal(ENUM_DEMO_STATUS.STATUS2DEMO, GEnu_Demo)
    End Sub

End Class
