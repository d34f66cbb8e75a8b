Imports FIMAN

' The evaluation and closing screens of the Haushaltsbuch tab (Auf einen Blick, Kontenvergleich,
' Saldenliste, Kassenbuch with its date dialog, Monatsabschluss with its month choice, Erfolgskonten,
' Zwischenbilanz, Schlussbilanz) and the database assistant the first start opens.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub Auswertungsmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Zugriffe_Modul.User_Grundanlage()
        HelperModul.Monate_festlegen()

        ' Auf einen Blick, as the start opens it
        Auf_einen_Blick_Modul.Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
        Maengel.AddRange(Beschriftung.Maengel(F.Auf_einen_Blick).Select(Function(m) "Auf einen Blick: " & m))

        ' Kontenvergleich with a comparison chosen: its accounts and both comparisons
        FIBU_Global.Kontenvergleich_aufrufen()
        Dim K = F.Kontenvergleich
        K.txtName.Text = "Vergleich Bank"
        FIMAN_Professional.Kontenvergleich_Ribbon_Auswertung(Auswahl.KontenVergleichEditHinzufügen)
        K.LvKontenvergleichsliste.Items(0).Selected = True
        Programmfenster.Klick(K, "LvKontenvergleichsliste_Click")
        Maengel.AddRange(Beschriftung.Maengel(K).Select(Function(m) "Kontenvergleich: " & m))
        K.Close()

        ' Saldenliste, Kassenbuch and the date its Kalender button asks for
        FIBU_Modul.SaldenListe_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Saldenliste_Anzeige).Select(Function(m) "Saldenliste: " & m))
        FIBU_Modul.Kassenbuch_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Kassenbuch_Anzeige).Select(Function(m) "Kassenbuch: " & m))
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is DatumsAbfrage AndAlso Fo.Visible Then
                                  ' a day picked: the dialog shows it before OK
                                  Fo.GetType().GetMethod("MonthView1_DateSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fo, {Fo, New DateRangeEventArgs(New Date(2024, 1, 15), New Date(2024, 1, 15))})
                                  Maengel.AddRange(Beschriftung.Maengel(Fo).Select(Function(m) "Datumsabfrage: " & m))
                                  CType(Fo, DatumsAbfrage).btnCancel.PerformClick()
                              End If
                          End Sub, Sub() F.Kassenbuch_Anzeige.btnKalender.PerformClick())

        ' Monatsabschluss, its month choice (Laden) and the Erfolgskonten overview
        KI.Chat_Eingabe("monatsabschluss")
        Maengel.AddRange(Beschriftung.Maengel(F.Monatsabschluß_Übersicht).Select(Function(m) "Monatsabschluss: " & m))
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Monatwahl_Anzeige AndAlso Fo.Visible Then
                                  Maengel.AddRange(Beschriftung.Maengel(Fo).Select(Function(m) "Monatswahl: " & m))
                                  Fo.Close()
                              End If
                          End Sub, Sub() F.Monatsabschluß_Übersicht.Monatsabschluss_laden())
        KI.Chat_Eingabe("vergleicherfolgskonten")
        Maengel.AddRange(Beschriftung.Maengel(F.Gesamt_Übersicht_Erfolgskonten).Select(Function(m) "Erfolgskonten: " & m))

        ' Zwischenbilanz and Schlussbilanz
        KI.Chat_Eingabe("zwischenbilanz")
        Maengel.AddRange(Beschriftung.Maengel(F.Zwischen_Bilanz_einfach).Select(Function(m) "Zwischenbilanz: " & m))
        ModulAufrufe.SchlussBilanz_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Schlußbilanz_erstellen).Select(Function(m) "Schlussbilanz: " & m))
        F.Schlußbilanz_erstellen.btnVorgabenWeiter.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(F.Schlußbilanz_erstellen).Select(Function(m) "Schlussbilanz, Vorgaben: " & m))
        F.Schlußbilanz_erstellen.btnVorgabenWeiter2.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(F.Schlußbilanz_erstellen).Select(Function(m) "Schlussbilanz, Sicherheitscheck: " & m))
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False

        ' the database assistant: its start page, then "Datenbank neu anlegen"
        Dim Assistent As New DB_Assistent_suchen
        Assistent.Show()
        Maengel.AddRange(Beschriftung.Maengel(Assistent).Select(Function(m) "Datenbank-Assistent: " & m))
        Assistent.btnErstellen.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Assistent).Select(Function(m) "Datenbank-Assistent, neu: " & m))
        Assistent.Close()

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
