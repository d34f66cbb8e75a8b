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

    <Fact>
    Public Sub Bankkonto_ueber_den_Ribbon_speichern_und_nach_Neustart_listen()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        FIMAN.My.MyProject.Forms.StartBildschirm.Close()         ' as on loading a client: tab i is child i
        Stammdat_Modul.StammDaten_aufrufen()
        Stammdat_Modul.BankkontenVerwalten_aufrufen()
        Dim B = FIMAN.My.MyProject.Forms.Bankkonten_Verwalten_Form
        H.editModul_Name_Ribbon_Click(Auswahl.neu)
        B.txtBezeichnung.Text = "Girokonto"
        B.txtIBAN.Text = "DE02 1002 0030 0000 0047 11"
        H.editModul_Name_Ribbon_Click(Auswahl.hinzufügen)
        Assert.Equal("DE02100200300000004711", FIMANEigeneBank.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single().IBAN)
        ' The tab of the other screen gives the ribbon back to its module.
        H.TabControl1.SelectedIndex = 0
        Assert.Equal(Modul.Stammdaten, H.MEnu_aktuelles_Modul)
        B.Close()
        Stammdat_Modul.BankkontenVerwalten_aufrufen()
        Assert.Equal("Girokonto", FIMAN.My.MyProject.Forms.Bankkonten_Verwalten_Form.LvBanken.Items(0).Text)
    End Sub

End Class
