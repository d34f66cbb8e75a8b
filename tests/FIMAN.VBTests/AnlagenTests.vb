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

' Immobilien, Fuhrpark and Lager behind the licence (as a licence code sets the flag), worked through
' the ribbon of the main window: the active module takes the clicks.
Public Class AnlagenJobTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Private ReadOnly M As TestMandant
    Private ReadOnly H As Hauptmenue_MDIForm = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm

    Public Sub New(M As TestMandant)
        Me.M = M
        Lizenz_Modul.Lizenz_Laden()
        Lizenz_Modul.GBoo_Lizenz_Anlagen = True
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    Private Sub Ribbon(ParamArray Klicks As Auswahl())
        For Each Klick In Klicks
            H.editModul_Name_Ribbon_Click(Klick)
        Next
    End Sub

    ''' <summary>Runs Aktion and answers its "really delete?" question with Yes.</summary>
    Private Shared Sub MitJa(Aktion As Action)
        Using T As New Timer With {.Interval = 100}
            AddHandler T.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
            T.Start()
            Aktion()
        End Using
    End Sub

    <Fact>
    Public Sub Immobilien_mit_Zaehler_und_Abrechnung()
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        Dim I = FIMAN.My.MyProject.Forms.Immobilien_Verwaltung
        For Each Name In {"Haus A", "Haus B"}
            Ribbon(Auswahl.neu)
            I.TxtStammdatenNameImmobilie.Text = Name
            Ribbon(Auswahl.hinzufügen)
        Next
        Assert.Equal(2, I.LbImmobilienobjekte.Items.Count)
        I.LbImmobilienobjekte.SelectedIndex = 0
        Ribbon(Auswahl.Aktion2, Auswahl.neu)                 ' Zähler
        I.TxtZaehlerBeschreibung.Text = "Strom"
        Ribbon(Auswahl.hinzufügen)
        Assert.Equal(1, I.LvZaehler.Items.Count)
        Ribbon(Auswahl.Aktion3, Auswahl.neu)                 ' Abrechnungen
        I.TxtAbrechnungLieferant.Text = "Stadtwerke"
        I.TxtAbrechnungGesamtkosten.Text = "120"
        Ribbon(Auswahl.hinzufügen)
        I.LvAbrechnungen.Items(0).Selected = True
        I.TxtAbrechnungGesamtkosten.Text = "130"
        Ribbon(Auswahl.ändern)
        Assert.Equal(130.0, FIMANImmobilienAbrechnungen.ReadListeNrImmobilie(Helper.Get_Tag(I.LbImmobilienobjekte), M.Server, M.Mandant).Single().KostenGesamt)
        I.LbImmobilienobjekte.SelectedIndex = 1
        Ribbon(Auswahl.Aktion1)
        MitJa(Sub() Ribbon(Auswahl.löschen))
        I.Close()

        ' Next start: the property that is left, with its meter.
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        I = FIMAN.My.MyProject.Forms.Immobilien_Verwaltung
        Assert.Equal({"Haus A"}, I.LbImmobilienobjekte.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Assert.Single(FIMANImmobilienZaehler.ReadListeNrImmobilie(CInt(CType(I.LbImmobilienobjekte.Items(0), ObteNix.ListBoxItem).ItemID), 0, M.Server, M.Mandant))
    End Sub

End Class
