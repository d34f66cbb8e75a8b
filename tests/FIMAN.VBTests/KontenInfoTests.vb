Imports FIMAN

' Konten-Info: an address chosen with "Adresse wählen" in the address manager is kept with the account
' under its number (ad_ID), which the window shows in the box again and reads the address by.
Public Class KontenInfoTests
    Implements IClassFixture(Of BuchungsMandant)

    Private ReadOnly F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Private ReadOnly M As BuchungsMandant

    Public Sub New(M As BuchungsMandant)
        Me.M = M
        ' The client's database settings as the database wizard saves them (the address manager opens the database from them).
        FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(M.Server, Nothing)
        Programmfenster.Zeigen()
    End Sub

    <Fact>
    Public Sub Adresse_waehlen_speichert_die_Adressnummer()
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Dim Zeile = FIMANParameter.GInt_Konto_Suche_Zeile, Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
        Dim K = F.Konten_Info
        K.KontenZeile = Zeile
        K.KontenKlasse = Klasse
        K.Show()
        Programmfenster.Klick(K, "BtnSonstiges_Click")              ' its page Sonstiges, where the address is chosen
        ' Adresse wählen opens the address manager; there the address with key "MUELLER" and number 7
        ' is taken over, as its button does
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Global.FENROLOR.DravenoMANager_Form AndAlso Fo.Tag Is Nothing Then
                                  Fo.Tag = "gewählt"
                                  Dim D = CType(Fo, Global.FENROLOR.DravenoMANager_Form)
                                  D.txtSchluessel.Text = "MUELLER" : D.txtNachname.Text = "Müller" : D.lblDravenoNummer.Text = "7"
                                  D.BeginInvoke(Sub() D.Adressen_uebernehmen())
                              End If
                          End Sub, Sub() K.btnAdresse.PerformClick())
        Programmfenster.Klick(K, "BtnSichern_Click")
        K.Close()
        Dim Gespeichert As New FIMANKontenplan
        Assert.True(Gespeichert.Read(Klasse, Zeile, "2024", M.Server, M.Mandant))
        Assert.Equal(7, Gespeichert.ad_ID)
    End Sub

    ' Choosing another year in the year box shows that year's balance of the account.
    <Fact>
    Public Sub Jahr_waehlen_zeigt_den_Kontostand_des_Jahres()
        Assert.True(FIBU_Modul.Kontopruefen("2024", "1200"))
        Dim Zeile = FIMANParameter.GInt_Konto_Suche_Zeile, Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
        Dim Konto As New FIMANKontenplan
        Assert.True(Konto.Read(Klasse, Zeile, "2024", M.Server, M.Mandant))
        Konto.Summe_Soll = 987.65
        FIMANKontenplan.KontoDB(Zeile, Klasse) = Konto
        Assert.True(Konto.Save(M.Server, M.Mandant, "2025", Zeile, Klasse))
        Dim K = F.Konten_Info
        K.KontenZeile = Zeile
        K.KontenKlasse = Klasse
        K.Show()
        K.cboJahr.SelectedItem = "2025"
        Assert.Contains("987", K.LblKontostandSoll.Text)
        K.Close()
    End Sub
End Class
