Imports FIMAN

' The tax and analysis screens: Steuer- und Zinsrechner (each calculator chosen with its own
' ribbon button), Steuersätze, Steuererklärung, Bilanzkennzahlen, Bilanzverhältnisse, Vermögensspiegel
' with its Summenliste, Statistik.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub Steuermasken_beschriftet()
        Dim Maengel As New List(Of String)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        With FIMAN.My.MyProject.Forms
            ' Steuer- und Zinsrechner, as Rt Extras opens it, each calculator with its ribbon button
            Steuern_Modul.EinkommensSteuerBerechnung_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.EinkommensSteuer_Berechnung).Select(Function(Fund) "Einleitung " & Fund))
            For Each Rechner In {"BtnLohnsteuer_Click", "BtnEinkommenssteuer_Click", "BtnKFZNutzung_Click", "BtnZinseszins_Click", "BtnRatenzahlung_Click",
                                 "BtnEffektivzins_Click", "BtnAnnuitaeten_Click", "BtnVermietungVerpachtung_Click"}
                Programmfenster.Klick(.EinkommensSteuer_Berechnung, Rechner)
                Maengel.AddRange(Beschriftung.Maengel(.EinkommensSteuer_Berechnung).Select(Function(Fund) Rechner & " " & Fund))
            Next
            .EinkommensSteuer_Berechnung.Close()

            ' Steuersätze festlegen (Kontenplan -> Steuersätze)
            FIBU_Modul.Steuersaetze_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.SteuerSätze_festlegen))
            .SteuerSätze_festlegen.Close()

            ' Steuererklärung (Rt Extras), each of its pages as its ribbon buttons show them
            ModulAufrufe.Aufrufen_MiniEinkommenssteuererklärung(Nothing, False)
            For Each Seite In {"RbEinleitung_Click", "RbPersoenlicheDaten_Click", "RbEinkuenfte_Click"}
                Programmfenster.Klick(.EinkommensSteuer_Erklärung, Seite)
                Maengel.AddRange(Beschriftung.Maengel(.EinkommensSteuer_Erklärung).Select(Function(Fund) Seite & " " & Fund))
            Next
            .EinkommensSteuer_Erklärung.Close()

            ' Bilanzkennzahlen, each figure panel as its ribbon shows it
            FIBU_Modul.BilanzkennZahlen_aufrufen()
            Dim Ansichten = {Auswahl.Aktion1, Auswahl.Aktion2, Auswahl.Aktion3, Auswahl.Aktion4, Auswahl.Aktion5, Auswahl.Aktion6}
            For Nr = 0 To Ansichten.Length - 1
                ModulAufrufe.Bilanzkennzahlen_Ribbon_auflisten(Ansichten(Nr))
                Maengel.AddRange(Beschriftung.Maengel(.BilanzKennZahlen_auflisten).Select(Function(Fund) "Bilanzkennzahlen " & (Nr + 1) & " " & Fund))
            Next
            .BilanzKennZahlen_auflisten.Close()

            ' Bilanzverhältnisse, Vermögensspiegel with its Summenliste, Statistik
            ModulAufrufe.Aufrufen_Grafik_Bilanzverhältnisse()
            Maengel.AddRange(Beschriftung.Maengel(.Grafik_Bilanzverhältnisse))
            .Grafik_Bilanzverhältnisse.Close()
            FIBU_Modul.VermoegensSpiegel_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Vermoegensspiegel))
            .Vermoegensspiegel.Konto_aufrufen(0, 0)
            Maengel.AddRange(Beschriftung.Maengel(.Summenliste_Konten))
            .Summenliste_Konten.Close()
            .Vermoegensspiegel.Close()
            FIBU_Modul.Statistik_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Statistik_Grafik))
            .Statistik_Grafik.Close()
        End With
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
