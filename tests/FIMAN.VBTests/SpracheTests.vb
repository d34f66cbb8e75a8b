Imports FIMAN

' Einstellungen → Sprache: English takes the texts of SpracheRessource from its English satellite
' assembly (en/FIMAN.resources.dll); German takes them from the program itself.
Public Class SpracheTests

    <Fact>
    Public Sub Englisch_und_zurueck_auf_Deutsch()
        ' the page as Einstellungen shows it in its panel
        Dim Fenster As New Form
        Dim Sprache As New Einstellungen_Sprache With {.Dock = DockStyle.Fill}
        Fenster.Controls.Add(Sprache)
        Try
            Fenster.Show()
            Sprache.RadioButton2.Checked = True
            Assert.Equal("Set tax rates", FIMAN.My.Resources.SpracheRessource.strSteuersaetzeFestlegen)
            Sprache.RadioButton1.Checked = True
            Assert.Equal("Steuersätze festlegen", FIMAN.My.Resources.SpracheRessource.strSteuersaetzeFestlegen)
        Finally
            FIMANSprache.SpracheUmschalten(FIMANSprache.CInt_Deutsch, Nothing)
            Fenster.Dispose()
        End Try
    End Sub

End Class
