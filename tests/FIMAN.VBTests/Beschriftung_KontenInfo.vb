Imports FIMAN

' Konten-Info, opened as the Saldenliste's ribbon button "Konten-Info" opens it for
' the picked account, each of its pages as its ribbon buttons show them; the ribbon stays above the
' account fields and the pages.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub KontenInfo_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        BuchungsMandant.Konto(1, "1200", "Bank")
        ' Saldenliste, class 1, the account picked, then its ribbon's Konten-Info
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIBU_Modul.SaldenListe_aufrufen()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Programmfenster.Klick(F.Saldenliste_Anzeige, "btnKlasse1Metro_Click")
        Dim Zeile = F.Saldenliste_Anzeige.LvSaldenliste.Items.Cast(Of ListViewItem).First(Function(Z) Z.Text.Trim() = "1200")
        Zeile.Selected = True
        Programmfenster.Klick(F.Saldenliste_Anzeige, "LvSaldenliste_Click")
        FIMAN_Professional.Saldenliste_Ribbon_Auswertung(Auswahl.Aktion6)       ' its button Konten-Info (number 10)
        Dim K = F.Konten_Info
        Assert.True(K.Visible)
        Assert.Equal("1200", K.LblKontonummer.Text)
        For Each Seite In {"BtnBilanzgliederung_Click", "BtnUmsatzsteuer_Click", "BtnKonteninfos_Click", "BtnOnlineBanking_Click", "RbDokumente_Click", "BtnSonstiges_Click"}
            Programmfenster.Klick(K, Seite)
            K.Refresh()                                         ' the ribbon takes the height of its rows when drawn
            Maengel.AddRange(Beschriftung.Maengel(K).Select(Function(m) "Konten-Info " & Seite & ": " & m))
            For Each Teil In K.Controls.Cast(Of Control).Where(Function(C) C IsNot K.Ribbon1 AndAlso C.Visible)
                If Teil.Top < K.Ribbon1.Bottom Then Maengel.Add("Konten-Info " & Seite & ": the ribbon covers " & Teil.Name)
            Next
        Next
        K.Close()
        F.Saldenliste_Anzeige.Close()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
