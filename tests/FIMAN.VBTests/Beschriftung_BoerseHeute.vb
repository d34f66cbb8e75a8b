Imports System.Text.RegularExpressions
Imports FIMAN

' Börse heute's ribbon and its Kursliste bearbeiten window, where a new user puts securities into
' Börse heute; two securities put into the Favoriten there are listed in Börse heute's Kurs-Favoriten.
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Boerse_heute_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        Try
            FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, F.Hauptmenue_MDIForm.NotifyIcon1)
            For Each Name In {"Favorit Eins AG", "Favorit Zwei AG"}
                Call New FIMANAktienName With {.AKTIE = Name, .WKN = Name.Substring(8, 4), .ISIN = Name, .SPLITTINGFAKTOR = 1}.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            Next
            Aktien_Modul.Boerse_heute_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
            Dim B = F.Aktien_BoerseHeute
            ' the ribbon: each tab, panel and button with a text, none made from its control's name ("Rp Refresh")
            For Each Reiter In B.Ribbon1.Tabs
                Dim Texte = {Reiter.Text}.Concat(Reiter.Panels.Select(Function(P) P.Text)).Concat(Reiter.Panels.SelectMany(Function(P) P.Items).Where(Function(I) TypeOf I IsNot RibbonSeparator).Select(Function(I) I.Text))
                Maengel.AddRange(Texte.Where(Function(T) T.Trim() = "" OrElse Regex.IsMatch(T, "^R[tpb] ")).Select(Function(T) "Börse heute ribbon: """ & T & """"))
            Next
            ' Kursliste bearbeiten: its captions, then Favorit Eins AG and Favorit Zwei AG picked in its list and
            ' added with 'Zu den Favoriten hinzufügen', and 'Speichern und beenden'
            Dim Geprueft = False
            Meldung.MitDialog(Sub(Fo)
                                  Dim E = TryCast(Fo, Aktien_BoerseHeute_Einstellungen)
                                  If E Is Nothing OrElse Geprueft Then Return
                                  Geprueft = True
                                  Maengel.AddRange(Beschriftung.Maengel(E).Select(Function(m) "Kursliste bearbeiten: " & m))
                                  For Each Name In {"Favorit Eins AG", "Favorit Zwei AG"}
                                      E.LbAktien.SelectedIndex = E.LbAktien.FindStringExact(Name)
                                      Programmfenster.Klick(E, "DBList1_Click")
                                      E.btnFavoritenHinzufuegen.PerformClick()
                                  Next
                                  E.RbModul.PerformClick()
                              End Sub, Sub() B.RbKurslisteBearbeiten.PerformClick())
            Assert.True(Geprueft, "Kursliste bearbeiten did not open")
            Dim Gelistet = B.lvFavoriten.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToList()
            Assert.Contains("Favorit Eins AG", Gelistet)
            Assert.Contains("Favorit Zwei AG", Gelistet)
            Maengel.AddRange(Beschriftung.Maengel(B.FensterAusgabe13).Select(Function(m) "Kurs-Favoriten: " & m))
            B.Close()
        Finally
            Lizenz_Modul.GBoo_Lizenz_Börse = False
            Programmfenster.Schliessen()
        End Try
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
