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
        For Each Klick As Auswahl In Klicks
            H.editModul_Name_Ribbon_Click(Klick)
        Next
    End Sub

    ''' <summary>Runs Aktion and answers its "really delete?" question with Yes.</summary>
    ' Opens Immobilien verwalten, adds a property by its name (Neu, Hinzufügen) and selects it in the list.
    Private Function Neue_Immobilie(Name As String) As Immobilien_Verwaltung
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        Dim I = FIMAN.My.MyProject.Forms.Immobilien_Verwaltung
        Ribbon(Auswahl.neu)
        I.TxtStammdatenNameImmobilie.Text = Name
        Ribbon(Auswahl.hinzufügen)
        I.LbImmobilienobjekte.SelectedIndex = I.LbImmobilienobjekte.FindStringExact(Name)
        Return I
    End Function

    Private Shared Sub MitJa(Aktion As Action)
        Using T As New Timer With {.Interval = 100}
            AddHandler T.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
            T.Start()
            Aktion()
        End Using
    End Sub

    ''' <summary>A left click on row Zeile of Liste, as the mouse's messages bring it (Mono raises Click before SelectedIndexChanged).</summary>
    Private Shared Sub Mausklick(Liste As ListBox, Zeile As Integer)
        Dim Punkt = Liste.GetItemRectangle(Zeile).Location + New Size(5, 5)
        Dim WndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Nachricht In {&H201, &H202}                    ' WM_LBUTTONDOWN, WM_LBUTTONUP
            WndProc.Invoke(Liste, {Message.Create(Liste.Handle, Nachricht, New IntPtr(If(Nachricht = &H201, 1, 0)), New IntPtr(Punkt.Y << 16 Or Punkt.X))})
        Next
    End Sub

    <Fact>
    Public Sub Immobilien_mit_Zaehler_und_Abrechnung()
        H.rbImmobilienVerwalten.PerformClick()                 ' Rt Anlagenverwaltung → Immobilien verwalten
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

    <Fact>
    Public Sub Zaehlergrafik_zeichnet_die_Ablesungen_eines_Zaehlers()
        Dim I = Neue_Immobilie("Haus Z")
        Ribbon(Auswahl.Aktion2)
        For Each Stand In {100, 150, 220}
            Ribbon(Auswahl.neu)
            I.TxtZaehlerBeschreibung.Text = "Strom" : I.TxtZaehlerNummer.Text = "Z1" : I.TxtZaehlerStandNeu.Text = CStr(Stand)
            I.DtpZaehlerDatumAblesung.Value = New Date(2024, 1, Stand \ 10)
            Ribbon(Auswahl.hinzufügen)
        Next
        I.LvZaehler.Items(0).Selected = True : I.LvZaehler.Items(0).Focused = True
        I.Darstellen_Immobilien_Zaehler()                      ' as a click on the reading does
        Ribbon(Auswahl.Grafik)
        Assert.True(I.ChZaehler.Visible)
        Assert.Equal({100.0, 150.0, 220.0}, I.ChZaehler.Series("Zaehlerstand").Points.Select(Function(p) p.YValues(0)))
        Ribbon(Auswahl.Aktion1)                                 ' the class's other tests count the properties
        MitJa(Sub() Ribbon(Auswahl.löschen))
    End Sub

    ' A meter without its description is not saved: the message asks for it, and what was typed stays.
    <Fact>
    Public Sub Zaehler_ohne_Beschreibung_behaelt_die_Eingaben()
        Dim I = Neue_Immobilie("Haus N")
        Ribbon(Auswahl.Aktion2, Auswahl.neu)
        I.TxtZaehlerNummer.Text = "Z7" : I.TxtZaehlerStandNeu.Text = "50"
        MitJa(Sub() Ribbon(Auswahl.hinzufügen))
        Assert.Equal({"Z7", "50"}, {I.TxtZaehlerNummer.Text, I.TxtZaehlerStandNeu.Text})
        Ribbon(Auswahl.Aktion1)                                 ' the class's other tests count the properties
        MitJa(Sub() Ribbon(Auswahl.löschen))
    End Sub

    <Fact>
    Public Sub Zaehlerstand_vom_31_Dezember_steht_in_der_Jahresliste()
        Dim Ablesung As New Date(2023, 12, 31, 14, 0, 0)
        For Each Datum In {Ablesung, New Date(2024, 1, 1)}
            Assert.True(New FIMANImmobilienZaehler With {.NR_IMMOBILIE = 9001, .ZAEHLER_BESCHREIBUNG = "Strom", .Art = 1, .ANMERKUNGEN = "",
                .EINHEIT = "kWh", .ZAEHLER_NUMMER = "Z9", .DATUM = Datum}.Add(M.Server, M.Mandant))
        Next
        Assert.Equal({Ablesung}, FIMANImmobilienZaehler.ReadListeNrImmobilie(9001, 2023, M.Server, M.Mandant).Select(Function(z) z.DATUM))
        Assert.Equal({Ablesung}, FIMANImmobilienZaehler.ReadListeNrImmobilie(9001, 2023, 1, M.Server, M.Mandant).Select(Function(z) z.DATUM))
    End Sub

    <Fact>
    Public Sub Immobilien_Einnahme_behaelt_Forderungs_und_Zahlungsdatum()
        Dim I = Neue_Immobilie("Haus E")
        Ribbon(Auswahl.Aktion5, Auswahl.neu)                   ' Einnahmen
        I.TxtEinnahmenMieter.Text = "Meier"
        I.TxtEinnahmenMietforderung.Text = "800"
        I.DtpEinnahmenDatumForderung.Value = New Date(2024, 12, 1)
        I.DtpEinnahmenDatumZahlungseingang.Value = New Date(2024, 12, 5)
        Ribbon(Auswahl.hinzufügen)
        Dim E = FIMANImmobilienEinnahmen.ReadListeNrImmobilie(Helper.Get_Tag(I.LbImmobilienobjekte), M.Server, M.Mandant).Single()
        Assert.Equal({New Date(2024, 12, 1), New Date(2024, 12, 5)}, {E.DATUM_FORDERUNG.Date, E.DATUM_ZAHLUNGSEINGANG.Date})
        I.LvEinnahmen.Items(0).Focused = True
        I.Darstellen_Immobilien_Einnahmen()                     ' as a click on the row does
        Assert.Equal({New Date(2024, 12, 1), New Date(2024, 12, 5)}, {I.DtpEinnahmenDatumForderung.Value.Date, I.DtpEinnahmenDatumZahlungseingang.Value.Date})
        Ribbon(Auswahl.Aktion1)                                 ' the class's other tests count the properties
        MitJa(Sub() Ribbon(Auswahl.löschen))
    End Sub

    ' A property kept in DM (factor 1,95583): the amounts entered come back when read, also after a
    ' read record is saved again as Ändern does, and its expense and income stay with the property.
    <Fact>
    Public Sub Immobilie_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim Nr As Integer = 0
            Try
                Assert.True(New FIMANImmobilien With {.NAME = "Haus DM", .Waehrung = "DM", .KAUFSUMME = 200000, .BAUTRAEGER = "Bau GmbH"}.Add(M.Server, M.Mandant))
                Dim S As New FIMANImmobilien
                Nr = S.ReadNr("Haus DM", M.Server, M.Mandant)
                Assert.Equal(200000.0, S.KAUFSUMME, 6)
                Assert.True(S.Change(M.Server, M.Mandant))
                S = New FIMANImmobilien
                S.ReadNr("Haus DM", M.Server, M.Mandant)
                Assert.Equal(200000.0, S.KAUFSUMME, 6)
                Assert.Equal("Bau GmbH", S.BAUTRAEGER)

                Assert.True(New FIMANImmobilienAusgaben With {.Nr_Immobilie = Nr, .Waehrung = "DM", .AUSGABE = 500, .QUELLE = "", .ANMERKUNGEN = "", .KONTO_SOLL = "", .KONTO_HABEN = ""}.Add(M.Server, M.Mandant))
                Assert.True(New FIMANImmobilienEinnahmen With {.Nr_Immobilie = Nr, .Waehrung = "DM", .MIETEINGANG = 800, .MIETER = "", .ANMERKUNGEN = "", .KONTO_SOLL = "", .KONTO_HABEN = ""}.Add(M.Server, M.Mandant))
                Dim A As New FIMANImmobilienAusgaben, E As New FIMANImmobilienEinnahmen
                A.Read(FIMANImmobilienAusgaben.ReadListeNrImmobilie(Nr, M.Server, M.Mandant).Single().Nr, M.Server, M.Mandant)
                E.Read(FIMANImmobilienEinnahmen.ReadListeNrImmobilie(Nr, M.Server, M.Mandant).Single().Nr, M.Server, M.Mandant)
                Assert.Equal({500.0, 800.0}, {Math.Round(A.AUSGABE, 6), Math.Round(E.MIETEINGANG, 6)})
                Assert.True(A.Change(M.Server, M.Mandant) And E.Change(M.Server, M.Mandant))
                Assert.Equal(500.0, FIMANImmobilienAusgaben.ReadListeNrImmobilie(Nr, M.Server, M.Mandant).Single().AUSGABE, 6)
                Assert.Equal(800.0, FIMANImmobilienEinnahmen.ReadListeNrImmobilie(Nr, M.Server, M.Mandant).Single().MIETEINGANG, 6)
            Finally
                For Each Tabelle In {"AUSGABEN", "EINNAHMEN"}
                    FIMANDatenbank.Datenbank_Befehl("Delete From " & Tabelle & " WHERE NR_IMMOBILIE IN (0, " & Nr & ")", M.Server, M.Mandant)
                Next
                FIMANDatenbank.Datenbank_Befehl("Delete From IMMOBILIEN WHERE NAME = 'Haus DM'", M.Server, M.Mandant)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub Immobilien_Dokument_nach_Wiederoeffnen_gelistet_und_geloescht()
        Dim I = Neue_Immobilie("Haus D")
        Dim Nr = Helper.Get_Tag(I.LbImmobilienobjekte)
        Dim Datei = IO.Path.Combine(M.Verzeichnis, "Mietvertrag.pdf")
        IO.File.WriteAllText(Datei, "%PDF-1.4")
        Ribbon(Auswahl.Aktion7, Auswahl.neu)                   ' Dokumente
        I.TxtTitel.Text = "Mietvertrag" : I.TxtLink.Text = Datei
        Ribbon(Auswahl.hinzufügen)
        I.Close()

        ' Reopened: choosing the property lists its document, which "löschen" deletes.
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        I = FIMAN.My.MyProject.Forms.Immobilien_Verwaltung
        Mausklick(I.LbImmobilienobjekte, I.LbImmobilienobjekte.FindStringExact("Haus D"))
        Assert.Equal({"Mietvertrag"}, I.LbDokumente.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Ribbon(Auswahl.Aktion7)
        I.LbDokumente.SelectedIndex = 0
        MitJa(Sub() Ribbon(Auswahl.löschen))
        Assert.Empty(I.LbDokumente.Items)
        Assert.Empty(FIMANDokumente.ReadListe(Nr, eQuelle.Immobilie, M.Server, M.Mandant))
        Ribbon(Auswahl.Aktion1)                                 ' the class's other tests count the properties
        MitJa(Sub() Ribbon(Auswahl.löschen))
    End Sub

    <Fact>
    Public Sub Fuhrpark_Fahrzeuge_mit_Anschaffung_und_Ausgabe()
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Dim F = FIMAN.My.MyProject.Forms.Fahrzeug_Verwaltung
        For Each Name In {"Golf", "Transporter"}                ' the first one into an empty list
            Ribbon(Auswahl.neu)
            F.txtNameFahrzeug.Text = Name
            Ribbon(Auswahl.hinzufügen)
        Next
        Assert.Equal(2, F.LvFahrzeuge.Items.Count)
        F.LvFahrzeuge.SelectedIndex = 0
        Dim Nr = Helper.Get_Tag(F.LvFahrzeuge)
        F.Fuhrpark_auslesen()
        Ribbon(Auswahl.Aktion2, Auswahl.neu)                    ' Anschaffungen
        F.TxtAnschaffungAdresse.Text = "Autohaus"
        F.TxtAnschaffungVerbindlichkeit.Text = "20000"
        Ribbon(Auswahl.hinzufügen)
        F.LvAnschaffungen.Items(0).Focused = True
        F.Darstellen_Fuhrpark_Anschaffungen()
        F.TxtAnschaffungVerbindlichkeit.Text = "19500"
        Ribbon(Auswahl.ändern)
        Assert.Equal(19500.0, FIMANFuhrparkAnschaffungen.readListeNrFuhrpark(Nr, M.Server, M.Mandant).Single().VERBINDLICHKEIT)
        Ribbon(Auswahl.Aktion4, Auswahl.neu)                    ' Ausgaben
        F.TxtAusgabeAdresse.Text = "Werkstatt"
        F.TxtAusgabeVerbindlichkeit.Text = "300"
        Ribbon(Auswahl.hinzufügen)
        Assert.Equal(1, F.LvAusgaben.Items.Count)
        ' Deleting with no row in focus keeps the expense.
        F.LvAusgaben.Items(0).Focused = False
        MitJa(Sub() F.Edit_Loeschen())
        Assert.Equal(1, F.LvAusgaben.Items.Count)
        ' A vehicle without expenses (or income or purchases) shows an empty list with a sum of 0, not
        ' the sum of the vehicle loaded before.
        F.LvFahrzeuge.SelectedIndex = 1
        F.Fuhrpark_auslesen()
        Assert.Equal({"0", Helper.Zahlformat(0)}, {CStr(F.LvAusgaben.Items.Count), F.lblSummeAusgaben.Text})
        Ribbon(Auswahl.Aktion2)
        Assert.Equal({"0", Helper.Zahlformat(0, ZAHLFORMAT_ART.Standard, False, False, 2)}, {CStr(F.LvAnschaffungen.Items.Count), F.lblSummeAnschaffungen.Text})
        Ribbon(Auswahl.Aktion3, Auswahl.neu)                    ' Einnahmen
        F.TxtEinnahmenAdresse.Text = "Mieter"
        F.TxtEinnahmenForderung.Text = "200"
        Ribbon(Auswahl.hinzufügen)
        F.LvFahrzeuge.SelectedIndex = 0
        F.Fuhrpark_auslesen()
        Assert.Equal({"0", Helper.Zahlformat(0)}, {CStr(F.LvEinnahmen.Items.Count), F.lblSummeEinnahmen.Text})
        Ribbon(Auswahl.Aktion2)
        F.LvAnschaffungen.Items(0).Focused = True
        MitJa(Sub() Ribbon(Auswahl.löschen))
        Assert.Empty(FIMANFuhrparkAnschaffungen.readListeNrFuhrpark(Nr, M.Server, M.Mandant))
        F.Close()

        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Assert.Equal(2, FIMAN.My.MyProject.Forms.Fahrzeug_Verwaltung.LvFahrzeuge.Items.Count)
        Assert.Single(FIMANFuhrparkAusgaben.ReadListeNrFuhrpark(Nr, M.Server, M.Mandant))
        ' An income entry, read back and saved with Change, keeps its vehicle.
        Dim E As New FENROLOR.FENROLORFuhrparkEinnahmen With {.Nr_Fuhrpark = Nr, .Adresse = "Mieter", .Waehrung = "EUR", .DATUM_FORDERUNG = #5/1/2024#, .DATUM_ZAHLUNGSEINGANG = #5/1/2024#}
        E.Add(M.Server, M.Mandant)
        E = New FENROLOR.FENROLORFuhrparkEinnahmen
        E.Read(FENROLOR.FENROLORFuhrparkEinnahmen.ReadListeNrFuhrpark(Nr, M.Server, M.Mandant).Single().Nr, M.Server, M.Mandant)
        E.Change(M.Server, M.Mandant)
        Assert.Single(FENROLOR.FENROLORFuhrparkEinnahmen.ReadListeNrFuhrpark(Nr, M.Server, M.Mandant))
        ' In DM it keeps its amounts after add, read and change.
        TestMandant.In_DM(Sub()
            E = New FENROLOR.FENROLORFuhrparkEinnahmen With {.Nr_Fuhrpark = Nr, .Adresse = "DM", .Waehrung = "DM", .FORDERUNG = 100, .EINGANG = 40, .DATUM_FORDERUNG = #5/1/2024#, .DATUM_ZAHLUNGSEINGANG = #5/1/2024#}
            E.Add(M.Server, M.Mandant)
            E.Read(FENROLOR.FENROLORFuhrparkEinnahmen.ReadListeNrFuhrpark(Nr, M.Server, M.Mandant).Single(Function(x) x.Adresse = "DM").Nr, M.Server, M.Mandant)
            E.Change(M.Server, M.Mandant)
            E.Read(E.Nr, M.Server, M.Mandant)
            Assert.Equal({100.0, 40.0}, {Math.Round(E.FORDERUNG, 6), Math.Round(E.EINGANG, 6)})
        End Sub)
    End Sub

    ' A vehicle's acquisition and expense kept in DM (factor 1,95583): the amount entered comes back
    ' when read, also after the read record is saved again as Ändern does.
    <Fact>
    Public Sub Fuhrpark_in_DM_behaelt_Betraege_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Try
                Assert.True(New FIMANFuhrparkAnschaffungen With {.Nr_Fuhrpark = -7, .Waehrung = "DM", .VERBINDLICHKEIT = 500, .Adresse = "", .ANMERKUNGEN = "", .KONTO_SOLL = "", .KONTO_HABEN = ""}.Add(M.Server, M.Mandant))
                Assert.True(New FIMANFuhrparkAusgaben With {.Nr_Fuhrpark = -7, .Waehrung = "DM", .VERBINDLICHKEIT = 300, .Adresse = "", .ANMERKUNGEN = "", .KONTO_SOLL = "", .KONTO_HABEN = ""}.Add(M.Server, M.Mandant))
                Dim An = FIMANFuhrparkAnschaffungen.readListeNrFuhrpark(-7, M.Server, M.Mandant).Single()
                Dim Aus = FIMANFuhrparkAusgaben.ReadListeNrFuhrpark(-7, M.Server, M.Mandant).Single()
                Assert.Equal({500.0, 300.0}, {Math.Round(An.VERBINDLICHKEIT, 6), Math.Round(Aus.VERBINDLICHKEIT, 6)})
                Assert.True(An.Change(M.Server, M.Mandant) And Aus.Change(M.Server, M.Mandant))
                Assert.Equal(500.0, FIMANFuhrparkAnschaffungen.readListeNrFuhrpark(-7, M.Server, M.Mandant).Single().VERBINDLICHKEIT, 6)
                Assert.Equal(300.0, FIMANFuhrparkAusgaben.ReadListeNrFuhrpark(-7, M.Server, M.Mandant).Single().VERBINDLICHKEIT, 6)
            Finally
                For Each Tabelle In {"FuhrparkANSCHAFFUNGEN", "FuhrparkAUSGABEN"}
                    FIMANDatenbank.Datenbank_Befehl("Delete From " & Tabelle & " WHERE NR_FUHRPARK = -7", M.Server, M.Mandant)
                Next
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub Fahrzeug_aendern_und_loeschen_nach_Klick_in_die_Liste()
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Dim F = FIMAN.My.MyProject.Forms.Fahrzeug_Verwaltung
        Assert.True(F.LvFahrzeuge.Height >= 2 * F.LvFahrzeuge.ItemHeight, "Liste " & F.LvFahrzeuge.Height & " px hoch")
        Ribbon(Auswahl.neu)
        F.txtNameFahrzeug.Text = "Roller"
        Ribbon(Auswahl.hinzufügen)
        F.LvFahrzeuge.SelectedIndex = F.LvFahrzeuge.FindStringExact("Roller")
        F.Fuhrpark_auslesen()                                   ' the list's Click
        F.txtKaufsumme.Text = "25000,99"
        Ribbon(Auswahl.ändern)
        Assert.Equal(25000.99, FIMANFuhrpark.Liste(M.Server, "Roller", M.Mandant).Single().KAUFSUMME)
        F.LvFahrzeuge.SelectedIndex = F.LvFahrzeuge.FindStringExact("Roller")
        F.Fuhrpark_auslesen()
        MitJa(Sub() Ribbon(Auswahl.löschen))
        Assert.Empty(FIMANFuhrpark.Liste(M.Server, "Roller", M.Mandant))
    End Sub

    ' A click into the vehicle list where no vehicle stands loads nothing, and Modul beenden still closes it.
    <Fact>
    Public Sub Fuhrpark_schliesst_nach_Klick_ins_Leere()
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Dim F = FIMAN.My.MyProject.Forms.Fahrzeug_Verwaltung
        F.LvFahrzeuge.SelectedIndex = -1
        F.Fuhrpark_auslesen()                                   ' the list's Click
        MitJa(Sub() F.Modul_beenden())
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub Lager_Bewegung_zu_5_Cent_mit_eigenen_Ribbontexten()
        FIMANParameter.Parameter_Währung_Laden("", M.Server)
        Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(Nothing, False)
        Lager_Modul.Lager_Verwaltung_aufrufen(Nothing, False)
        Assert.Equal("Artikel hinzufügen", H.rbHinzufuegen.Text)
        Dim L = FIMAN.My.MyProject.Forms.Lager_Verwaltung
        L.txtBezeichnung.Text = "Schrauben"
        Ribbon(Auswahl.hinzufügen)
        L.LvBestand.Items(0).Selected = True
        L.txtMenge.Text = "100"
        L.txtPreis.Text = "0,05"
        Ribbon(Auswahl.Aktion1)
        Assert.Equal("0,05", L.LvBewegungen.Items(0).SubItems(2).Text)
    End Sub

    ' A stock movement kept in DM (factor 1,95583): its price comes back after the read movement is saved again.
    <Fact>
    Public Sub Lager_Bewegung_in_DM_behaelt_Preis_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim Bewegung = Function() FENROLOR.FENROLORLagerBewegung.readListe(M.Server, 4711, M.Mandant).Single()
            Try
                Assert.True(New FENROLOR.FENROLORLagerBewegung With {.NR_Bestand = 4711, .Anmerkungen = "", .BewegungMenge = 10, .BewegungPreis = 2.5, .Waehrung = "DM", .BewegungDatum = Now}.Add(M.Server, M.Mandant))
                Assert.True(Bewegung().Change(Bewegung().NR, M.Server, M.Mandant))
                Assert.Equal(2.5, Bewegung().BewegungPreis, 6)
            Finally
                FENROLOR.FENROLORLagerBewegung.deleteNrBestand(4711, M.Server, M.Mandant)
            End Try
        End Sub)
    End Sub

End Class
