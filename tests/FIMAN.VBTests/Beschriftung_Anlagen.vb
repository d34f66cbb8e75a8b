Imports FIMAN

' The screens of the Rt Anlagenverwaltung tab that Eingabefelder_haben_Beschriftungen doesn't reach: Fuhrpark's
' areas (as its ribbon's Aktion buttons show them), Lager, and Immobilien's Dokumente area as a whole (the
' other Fact looks at its new document's page alone).
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Anlagenmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Lizenz_Modul.GBoo_Lizenz_Anlagen = True
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        Immobilien_Ribbon_Auswertung(Auswahl.Aktion7)
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.Immobilien_Verwaltung).Select(Function(m) "Immobilien 7: " & m))
        FIMAN.My.MyProject.Forms.Immobilien_Verwaltung.Close()
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Dim Fuhrpark = FIMAN.My.MyProject.Forms.Fahrzeug_Verwaltung
        For Bereich = 1 To 4                                   ' Stammdaten, Anschaffungen, Einnahmen, Ausgaben
            Fuhrpark_Ribbon_Auswertung(Auswahl.Aktion1 + Bereich - 1)
            Maengel.AddRange(Beschriftung.Maengel(Fuhrpark).Select(Function(m) "Fuhrpark " & Bereich & ": " & m))
        Next
        Lager_Modul.Lager_Verwaltung_aufrufen(Nothing, False)
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.Lager_Verwaltung).Select(Function(m) "Lager: " & m))
        FIMAN.My.MyProject.Forms.Lager_Verwaltung.Close()
        Fuhrpark.Close()
        Lizenz_Modul.Lizenz_Laden()

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
