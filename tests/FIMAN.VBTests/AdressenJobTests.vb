Imports FIMAN

' Adressen: an address taken over in the address manager (Übernehmen) fills the screen that opened it,
' and the program's windows are usable again afterwards.
Public Class AdressenJobTests
    Implements IClassFixture(Of BuchungsMandant)

    Private ReadOnly F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(M As BuchungsMandant)
        FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(M.Server, Nothing)
        Programmfenster.Zeigen()
        Assert.True(New FIMANAdresse With {.SCHLUESSEL = "MUELLER", .NACHNAME = "Müller", .VORNAME = "Jürgen", .STRAßE = "Hauptstraße 1", .PLZ1 = "10115", .ORT1 = "Berlin",
            .ANREDE = "", .TITEL = "", .POSTFACH = "", .PLZ2 = "", .ORT2 = "", .TELEFON = "", .TELEFAX = "", .BERUF = "", .KUNDENNR = "", .ZAHLUNGSZIEL = "", .BANK = "Testbank",
            .BLZ = "10020030", .KONTO = "4711", .IBAN = "", .BIC = "", .KONTO_FORD = "", .KONTO_ERLÖSE = "", .BRANCHE = "", .RESERVE1 = "", .RESERVE2 = "", .WWW = "", .BEMERKUNG = ""}.Add(M.Server, M.Mandant))
    End Sub

    <Fact>
    Public Sub Konten_Info_Adresse_uebernehmen_fuellt_die_Felder_und_gibt_die_Fenster_frei()
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Dim K = F.Konten_Info
        K.KontenZeile = FIMANParameter.GInt_Konto_Suche_Zeile
        K.KontenKlasse = FIMANParameter.GInt_Konto_Suche_Klasse
        K.Show()
        Programmfenster.Klick(K, "BtnSonstiges_Click")
        ' Adresse wählen; in the address manager the address is clicked in the list and taken with Übernehmen
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Fo.Tag Is Nothing Then
                                  Fo.Tag = "gewählt"
                                  Dim D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
                                  Programmfenster.Klick(D, "List1_Click")
                                  D.BeginInvoke(Sub() D.BtnUebernehmen.PerformClick())
                              End If
                          End Sub, Sub() K.btnAdresse.PerformClick())
        Assert.Equal("Müller Jürgen", K.Label16.Text)
        Assert.Equal("Hauptstraße 1", K.Label17.Text)
        Assert.Equal("10115", K.Label18.Text)
        Assert.Equal("Berlin", K.Label19.Text)
        Assert.Equal(FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'MUELLER'", "NR", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant), CInt(K.TxtAdresse.Text))
        Assert.True(K.Enabled AndAlso F.Hauptmenue_MDIForm.Enabled)
        K.Close()
    End Sub
End Class
