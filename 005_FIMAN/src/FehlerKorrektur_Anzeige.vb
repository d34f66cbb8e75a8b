''' <summary>
''' Fehlerkorrektur (admin tool): lists the bookings of the year, from journal number
''' GInt_Fehler_Suche on, whose Soll or Haben account is not in the chart of accounts or whose amount
''' is not positive. A double click opens the booking in Aendern_Buchung.
''' </summary>
Public Class FehlerKorrektur_Anzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents LvFehler As New ListView

    Public Sub New()
        Text = "Fehlerkorrektur"
        Size = New Size(800, 500)
        LvFehler.Dock = DockStyle.Fill
        LvFehler.View = View.Details
        LvFehler.FullRowSelect = True
        LvFehler.GridLines = True
        For Each LStr_Spalte As String In {"Nr", "Datum", "Beleg", "Soll", "Haben", "Betrag", "Fehler"}
            LvFehler.Columns.Add(LStr_Spalte, If(LStr_Spalte = "Fehler", 220, 90))
        Next
        Controls.Add(LvFehler)
    End Sub

    Private Sub FehlerKorrektur_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Fehler_suchen()
    End Sub

    Public Sub Fehler_suchen()
        OKON()
        Try
            LvFehler.Items.Clear()
            For Each LJournal As FIMANJournal In FIMANJournal.ReadListeSuchbegriff("joDatum,joBeleg", GStr_BuchungsJahr, GSQLServer, FIMANMandant.GMandant, "ASC", 0)
                If LJournal.ID < GInt_Fehler_Suche Then Continue For
                Dim LStr_Fehler As String = ""
                If Not Kontopruefen(GStr_BuchungsJahr, LJournal.SollKontoEinzelbuchung_Erstellung) Then LStr_Fehler &= "Sollkonto fehlt. "
                If Not Kontopruefen(GStr_BuchungsJahr, LJournal.HabenKontoEinzelbuchung_Erstellung) Then LStr_Fehler &= "Habenkonto fehlt. "
                If LJournal.BetragEinzelbuchung <= 0 Then LStr_Fehler &= "Betrag nicht positiv."
                If LStr_Fehler <> "" Then
                    Dim LItem As New ListViewItem(LJournal.ID.ToString)
                    LItem.Tag = LJournal.ID
                    LItem.SubItems.AddRange({LJournal.Datum.ToString("dd.MM.yyyy"), LJournal.Beleg, LJournal.SollKontoEinzelbuchung_Erstellung, LJournal.HabenKontoEinzelbuchung_Erstellung,
                                             Zahlformat(LJournal.BetragEinzelbuchung, ZAHLFORMAT_ART.Standard, False, True, 2), LStr_Fehler})
                    LvFehler.Items.Add(LItem)
                End If
            Next
            Text = "Fehlerkorrektur - " & LvFehler.Items.Count & " fehlerhafte Buchungen"
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FehlerKorrektur_Anzeige:Fehler_suchen", ex, ex.Message, True, True, False)
        Finally
            OKOFF()
        End Try
    End Sub

    Private Sub LvFehler_DoubleClick(sender As Object, e As EventArgs) Handles LvFehler.DoubleClick
        If LvFehler.SelectedItems.Count = 0 Then Exit Sub
        Aendern_Buchung.ID = CInt(LvFehler.SelectedItems(0).Tag)
        Aendern_Buchung.Show()
        Aendern_Buchung.TopMost = True
    End Sub

End Class
