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
        ' OK refuses an account the chart lacks with a message and stays open; the row emptied, it stores and closes.
        Dim S = AuswertungenTests.F.SteuerSätze_festlegen
        For Each Konto In {"9999", ""}
            S.Kombo11.Text = Konto
            Dim Meldungen = 0
            Meldung.MitDialog(Sub(Fo) If Fo.Tag Is Nothing Then Fo.Tag = 1 : Meldungen += 1 : Fo.DialogResult = DialogResult.OK, Sub() S.btnOK.PerformClick())
            Assert.Equal(If(Konto = "", 0, 1), Meldungen)
            Assert.Equal(Konto <> "", S.Visible)
        Next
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
