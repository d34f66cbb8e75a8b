Imports FIMAN

' Journal: a booking clicked in the list shows its number and texts above the details, the number the
' Nr. column shows (the journal ID that Journal_auflisten keeps in the row's tag).
Public Class JournalTests
    Implements IClassFixture(Of AuswertungMandant)

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
        Programmfenster.Zeigen()
    End Sub

    <Fact>
    Public Sub Gewaehlte_Buchung_zeigt_ihre_Nummer()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Zugriffe_Modul.User_Grundanlage()
        FIBU_Modul.Journal_aufrufen()
        Dim J = FIMAN.My.MyProject.Forms.Journal_Anzeige
        Dim Zeile = J.LvJournal.Items.Cast(Of ListViewItem).First(Function(I) I.SubItems(2).Text = "2")
        Zeile.Selected = True
        Programmfenster.Klick(J, "LvJournal_Click")
        Dim Gewaehlt = J.Bezeichnung8.Text.Trim()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Programmfenster.Schliessen()
        Assert.StartsWith(Zeile.SubItems(1).Text & ":Test 2", Gewaehlt)
    End Sub

    ' A double-click on a booking sets its check mark in the last column and leaves the tax column beside it.
    <Fact>
    Public Sub Doppelklick_setzt_das_Haekchen_der_Buchung()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Zugriffe_Modul.User_Grundanlage()
        FIBU_Modul.Journal_aufrufen()
        Dim J = FIMAN.My.MyProject.Forms.Journal_Anzeige
        Dim Zeile = J.LvJournal.Items.Cast(Of ListViewItem).First(Function(I) I.SubItems(2).Text = "1")
        Zeile.Selected = True
        Programmfenster.Klick(J, "LvJournal_DoubleClick")
        Dim Zellen = {Zeile.SubItems(11).Text, Zeile.SubItems(12).Text}
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Programmfenster.Schliessen()
        Assert.Equal({"", "X"}, Zellen)
    End Sub

    ' The search box (Suchen): after a cancel, a search shown again hands back Cancel = False as the box hides.
    <Fact>
    Public Sub Suchen_nach_Abbrechen_meldet_kein_Cancel()
        Using F As New Form, S As New Suchen
            F.Controls.Add(S)
            F.Show()
            Programmfenster.Klick(S, "btnAbbrechen_Click")
            S.Visible = True
            Dim Gemeldet As Boolean = True
            AddHandler S.VisibleChanged, Sub() Gemeldet = S.Cancel
            Programmfenster.Klick(S, "btnSuchen_Click")
            Assert.False(Gemeldet)
        End Using
    End Sub
End Class
