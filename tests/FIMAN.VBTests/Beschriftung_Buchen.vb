Imports FIMAN

' The booking screens — the beginner and expert booking forms, the opening balance, the
' journal and its search, the planned, standing and changed bookings, the open items and the chart of
' accounts.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub Buchungsmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True

        ' Buchen for beginners: the overview with its two template lists, a simple template chosen and
        ' Weiter (its detail panel), then a split template chosen and Weiter (its 8 x 5 grid)
        Dim Vorlage As New FIMANVorbuchen With {.Bezeichnung = "Miete", .Datum = Now, .Konto_Soll_Erstellung = "9000", .Konto_Haben_Erstellung = "0800", .Konto_Soll_Ausgleich = "",
            .Konto_Haben_Ausgleich = "", .Betrag = 500, .Text1 = "Miete", .Text2 = "", .Text3 = "", .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        Vorlage.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Dim Splitt As New FIMANDoppelVorbuchen With {.Bezeichnung = "Einkauf", .Text1 = "Einkauf"}
        Splitt.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        FIBU_Modul.Aufrufen_Buchen_Einsteiger()
        Dim P = F.Buchen_EingabePrivat
        Maengel.AddRange(Beschriftung.Maengel(P).Select(Function(m) "Einsteiger Übersicht: " & m))
        P.List1.SelectedIndex = P.List1.FindStringExact("Miete")
        Programmfenster.Klick(P, "List1_Click")
        P.BtnWeiterAuswahl.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(P).Select(Function(m) "Einsteiger Einzelbuchung: " & m))
        P.Command11.PerformClick()
        P.List2.SelectedIndex = P.List2.FindStringExact("Einkauf")
        Programmfenster.Klick(P, "List2_Click")
        P.BtnWeiterAuswahl.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(P).Select(Function(m) "Einsteiger Splittbuchung: " & m))
        P.Close()

        ' Buchen for experts, the whole form
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Maengel.AddRange(Beschriftung.Maengel(F.Buchen_Eingabe).Select(Function(m) "Buchen: " & m))
        F.Buchen_Eingabe.Close()

        ' Eröffnungsbilanz: the beginner view page by page as its Weiter buttons show them, then the view
        ' for advanced users
        Dim Nutzung = FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung
        FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = 0
        FIBU_Modul.EBK_Buchen_zeigen()
        Dim E = F.Eröffnungsbilanz_Buchen
        For Each Weiter In {Nothing, E.btnWeiterWillkommen, E.btnWeiterBestandskonten, E.btnWeiterVerbindlichkeiten}
            If Weiter IsNot Nothing Then Weiter.PerformClick()
            Maengel.AddRange(Beschriftung.Maengel(E).Select(Function(m) "EBK: " & m))
        Next
        FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = Nutzung
        F.Eröffnungsbilanz_Buchen.btnEBKFuerFortgeschritteneVerwenden.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(F.Eröffnungsbilanz_Buchen).Select(Function(m) "EBK Fortgeschrittene: " & m))
        F.Eröffnungsbilanz_Buchen.Close()

        ' Journal and its search dialog
        FIBU_Modul.Journal_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Journal_Anzeige).Select(Function(m) "Journal: " & m))
        F.Suche.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.Suche).Select(Function(m) "Suche: " & m))
        F.Suche.Close()
        F.Journal_Anzeige.Close()

        ' Vorbuchungen
        FIBU_Modul.Aufrufen_Vorbuchungen_Verwalten()
        Maengel.AddRange(Beschriftung.Maengel(F.Vorbuchungen_Verwalten).Select(Function(m) "Vorbuchungen: " & m))
        F.Vorbuchungen_Verwalten.Close()

        ' Dauerbuchungen
        FIBU_Modul.Dauerbuchungen_aufrufen()
        For Each Ansicht In {"BtnDauerbuchungen_Click", "BtnFaelligkeitenMonat_Click", "BtnFaelligkeitenJahr_Click", "BtnOffeneBuchen_Click"}
            Programmfenster.Klick(F.Dauer_Buchungen, Ansicht)
            Maengel.AddRange(Beschriftung.Maengel(F.Dauer_Buchungen).Select(Function(m) "Dauerbuchungen " & Ansicht & ": " & m))
        Next
        F.Dauer_Buchungen.Close()

        ' Offene Posten
        FIBU_Modul.OP_Debitoren_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.OP_Debitoren_verwalten).Select(Function(m) "OP Debitoren: " & m))
        F.OP_Debitoren_verwalten.Close()
        FIBU_Modul.OP_Kreditoren_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.OP_Kreditoren_verwalten).Select(Function(m) "OP Kreditoren: " & m))
        F.OP_Kreditoren_verwalten.Close()

        ' Kontenplan, Kontenplan kurz, Konten-Info
        FIBU_Modul.Kontenplan_Komplex_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Kontenplan_Komplex_Verwalten).Select(Function(m) "Kontenplan: " & m))
        F.Kontenplan_Komplex_Verwalten.Close()
        F.Kontenplan_Kurz.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.Kontenplan_Kurz).Select(Function(m) "Kontenplan kurz: " & m))
        F.Kontenplan_Kurz.Close()
        F.Konten_Info.KontenZeile = 0
        F.Konten_Info.KontenKlasse = 9
        F.Konten_Info.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.Konten_Info).Select(Function(m) "Konten-Info: " & m))
        F.Konten_Info.Close()

        ' Buchung ändern
        F.Aendern_Buchung.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.Aendern_Buchung).Select(Function(m) "Buchung ändern: " & m))
        F.Aendern_Buchung.Close()

        ' the notice of a missing access right
        F.ZugangsBerechtigung_fehlt.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.ZugangsBerechtigung_fehlt).Select(Function(m) "Zugangsberechtigung: " & m))
        F.ZugangsBerechtigung_fehlt.Close()

        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
