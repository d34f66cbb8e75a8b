Imports FIMAN

' The Journal after a booking was clicked (the search keeps its caption, the booking's
' number and texts and its split figures stand captioned below the list), Dauerbuchungen with its list
' of stored standing bookings inside the window, and the lists of Journal, Saldenliste,
' Monatsabschluss and Auf einen Blick with columns wide enough for their headings and figures.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    ' Columns of a list whose heading or a figure in it is wider than the column.
    Private Shared Function Spalten_zu_schmal(Liste As ListView) As IEnumerable(Of String)
        Dim Breite = Function(Text As String) Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(T) TextRenderer.MeasureText(T.Trim(), Liste.Font).Width).DefaultIfEmpty(0).Max() + 8
        Dim Noetig = Function(S As ColumnHeader) Liste.Items.Cast(Of ListViewItem).Where(Function(I) I.SubItems.Count > S.Index).Select(Function(I) Breite(I.SubItems(S.Index).Text)).Concat({Breite(S.Text)}).Max()
        Return Liste.Columns.Cast(Of ColumnHeader).Where(Function(S) S.Width > 0 AndAlso Noetig(S) > S.Width).
            Select(Function(S) Liste.Name & ": column """ & S.Text & """ " & S.Width & " px, needs " & Noetig(S))
    End Function

    <Fact>
    Public Sub Journal_und_Listen_lesbar()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Zugriffe_Modul.User_Grundanlage()
        HelperModul.Monate_festlegen()
        AuswertungMandant.Deutsch()

        ' a bank and a salary account and one booking on them, as Buchen stores it
        For Zeile = 0 To 330
            For Klasse = 0 To 9
                If FIMANKontenplan.KontoDB(Zeile, Klasse) Is Nothing Then FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = "", .Kurzzeichen = "", .Namen1 = ""}
            Next
        Next
        For Each K In {New With {.Klasse = 1, .Nummer = "1200", .Name = "Bank"}, New With {.Klasse = 4, .Nummer = "4000", .Name = "Gehalt"}}
            FIMANKontenplan.KontoDB(5, K.Klasse) = New FIMANKontenplan With {.Nummer = K.Nummer, .Kurzzeichen = K.Name, .Namen1 = K.Name, .Konto_belegt = 1, .Klasse = K.Klasse}
            FIMANKontenplan.DBpruefen(5, K.Klasse)
            FIBU_Modul.KontenplanDatenbank_hinzufuegen("2024", 5, K.Klasse, FIMANDatenbank.GSQLServer)
        Next
        AuswertungMandant.Buchen("1", "31.12.2024", 5, 4, 5, 1, 2500.0)

        ' the Journal with that booking clicked
        FIBU_Modul.Journal_aufrufen()
        Dim J = F.Journal_Anzeige
        J.LvJournal.Items(0).Selected = True
        Programmfenster.Klick(J, "LvJournal_Click")
        Maengel.AddRange(Beschriftung.Maengel(J).Select(Function(m) "Journal: " & m))
        If J.LblSuchbegriff.Text <> "Suchbegriff, Jahr und Sortierung:" Then Maengel.Add("Journal: search caption reads """ & J.LblSuchbegriff.Text & """")
        Maengel.AddRange(Spalten_zu_schmal(J.LvJournal))

        ' Saldenliste, Monatsabschluss (all months computed) and Auf einen Blick
        FIBU_Modul.SaldenListe_aufrufen()
        Maengel.AddRange(Spalten_zu_schmal(F.Saldenliste_Anzeige.LvSaldenliste))
        KI.Chat_Eingabe("monatsabschluss")
        F.Monatsabschluß_Übersicht.Monatsabschluss_berechnen()
        Maengel.AddRange(Spalten_zu_schmal(F.Monatsabschluß_Übersicht.LvMonatsabschluss))
        Auf_einen_Blick_Modul.Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
        Maengel.AddRange(Spalten_zu_schmal(F.Auf_einen_Blick.LvLetzteBuchungen))

        ' Dauerbuchungen: the list of stored standing bookings lies inside the window as Load sizes it
        ' and shows three rows at least
        FIBU_Modul.Dauerbuchungen_aufrufen()
        Dim D = F.Dauer_Buchungen
        Maengel.AddRange(Beschriftung.Maengel(D.Modul_DauerbuchungPflegen).Select(Function(m) "Dauerbuchungen: " & m))
        Dim Liste = D.RectangleToClient(D.LbDauerbuchungen.RectangleToScreen(D.LbDauerbuchungen.ClientRectangle))
        If Not D.ClientRectangle.Contains(Liste) Then Maengel.Add("Dauerbuchungen: list " & Liste.ToString() & " outside the window " & D.ClientSize.ToString())
        If D.LbDauerbuchungen.ClientSize.Height < 3 * D.LbDauerbuchungen.ItemHeight Then Maengel.Add("Dauerbuchungen: list shows fewer than three rows")
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
