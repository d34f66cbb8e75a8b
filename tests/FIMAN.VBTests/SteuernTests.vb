Imports FIMAN

' Steuern: the tax-rate page lists the chart's accounts; the VAT return stays behind its licence check.
Public Class SteuernTests
    Implements IClassFixture(Of AuswertungMandant)

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
    End Sub

    <Fact>
    Public Sub Steuersaetze_bieten_die_Konten_an()
        AuswertungenTests.Zeigen(AuswertungenTests.F.SteuerSätze_festlegen)
        Assert.Contains("8400", AuswertungenTests.F.SteuerSätze_festlegen.Kombo10.Items.Cast(Of Object).Select(Function(K) CStr(K)))
    End Sub

    <Fact>
    Public Sub Einkommenssteuererklaerung_oeffnet()
        AuswertungenTests.Zeigen(AuswertungenTests.F.EinkommensSteuer_Erklärung)
        Assert.Equal("12", AuswertungenTests.F.EinkommensSteuer_Erklärung.TxtKirchensteuerMonate.Text)
    End Sub

    <Fact>
    Public Sub Umsatzsteuererklaerung_ohne_Lizenz_nichts()
        Dim Offen = Application.OpenForms.Count
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        UMSATZ_S_Modul.UmsatzsteuerErklaerung_aufrufen()
        Assert.Equal(Offen, Application.OpenForms.Count)
    End Sub

End Class
