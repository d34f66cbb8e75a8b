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
        ' the address once for the class's client (each test makes this class anew)
        If FIMANDatenbank.Read("SELECT COUNT(*) AS N FROM DRAVENO WHERE schluessel = 'MUELLER'", "N", M.Server, M.Mandant) = 0 Then
            Assert.True(New FIMANAdresse With {.SCHLUESSEL = "MUELLER", .NACHNAME = "Müller", .VORNAME = "Jürgen", .STRAßE = "Hauptstraße 1", .PLZ1 = "10115", .ORT1 = "Berlin",
                .ANREDE = "", .TITEL = "", .POSTFACH = "", .PLZ2 = "", .ORT2 = "", .TELEFON = "", .TELEFAX = "", .BERUF = "", .KUNDENNR = "", .ZAHLUNGSZIEL = "", .BANK = "Testbank",
                .BLZ = "10020030", .KONTO = "4711", .IBAN = "", .BIC = "", .KONTO_FORD = "", .KONTO_ERLÖSE = "", .BRANCHE = "", .RESERVE1 = "", .RESERVE2 = "", .WWW = "", .BEMERKUNG = ""}.Add(M.Server, M.Mandant))
        End If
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

    ' Neues Konto: the address chosen with "Adresse wählen" is stored with the new account under its
    ' number, and Konten-Info shows it.
    <Fact>
    Public Sub Neues_Konto_Adresse_waehlen_speichert_die_Adressnummer()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIMANParameter.GBoo_Assistent_Konto_anlegen = True
        FIMAN_Professional.Neues_Konto_anlegen_aufrufen(False)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Dim N = F.Neues_Konto_Ass
        N.txtKontoNummer.Text = "1600" : N.txtKurzzeichen.Text = "Lieferant" : N.Text3.Text = "Lieferant" : N.cboKontenklasse.SelectedIndex = 1
        Dim Gewaehlt = False
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Not Gewaehlt Then
                                  Gewaehlt = True
                                  Dim D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.List1.SelectedIndex = D.List1.FindStringExact("MUELLER")
                                  Programmfenster.Klick(D, "List1_Click")
                                  D.BeginInvoke(Sub() D.BtnUebernehmen.PerformClick())
                              End If
                          End Sub, Sub() Programmfenster.Klick(N, "Command16_Click"))
        Programmfenster.Klick(N, "Command5_Click")
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1600"))
        Dim K = F.Konten_Info
        K.KontenZeile = FIMANParameter.GInt_Konto_Suche_Zeile
        K.KontenKlasse = FIMANParameter.GInt_Konto_Suche_Klasse
        K.Show()
        Assert.Equal(CInt(FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'MUELLER'", "NR", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)), FIMANKontenplan.KontoDB(K.KontenZeile, K.KontenKlasse).ad_ID)
        Assert.Equal("Müller Jürgen", K.Label16.Text)
        K.Close()
    End Sub
End Class
