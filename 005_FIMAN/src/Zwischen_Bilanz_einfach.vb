''' <summary>
''' Einfache Zwischenbilanz: the balances of the asset and the liability accounts of the open
''' booking year side by side, with both totals and their difference (the result so far). Opened
''' by FIBU_Modul.Zwischenbilanz_aufrufen while the year is not closed.
''' </summary>
Public Class Zwischen_Bilanz_einfach
    Inherits System.Windows.Forms.Form

    Friend WithEvents LvAktiv As New ListView
    Friend WithEvents LvPassiv As New ListView
    Friend WithEvents LblErgebnis As New Label

    Public Sub New()
        Text = "Zwischenbilanz"
        Dim LSplit As New SplitContainer With {.Dock = DockStyle.Fill}
        For Each LListe As ListView In {LvAktiv, LvPassiv}
            LListe.Dock = DockStyle.Fill
            LListe.View = View.Details
            LListe.FullRowSelect = True
            LListe.GridLines = True
            LListe.Columns.Add(If(LListe Is LvAktiv, "Aktiva", "Passiva"), 120)
            LListe.Columns.Add("Bezeichnung", 200)
            LListe.Columns.Add("Betrag", 120)
        Next
        LSplit.Panel1.Controls.Add(LvAktiv)
        LSplit.Panel2.Controls.Add(LvPassiv)
        LblErgebnis.Dock = DockStyle.Bottom
        LblErgebnis.Height = 40
        Controls.Add(LSplit)
        Controls.Add(LblErgebnis)
    End Sub

    Private Sub Zwischen_Bilanz_einfach_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Auflisten()
    End Sub

    ''' <summary>
    ''' Assets are shown as soll minus haben, liabilities as haben minus soll; the difference of
    ''' the two totals is the profit (positive) or loss of the year so far.
    ''' </summary>
    Public Sub Auflisten()
        OKON()
        Try
            SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
            Dim LDou_Aktiva As Double = Seite_auflisten(LvAktiv, 0, 1)
            Dim LDou_Passiva As Double = Seite_auflisten(LvPassiv, 1, -1)
            LblErgebnis.Text = "Summe Aktiva: " & Zahlformat(LDou_Aktiva, ZAHLFORMAT_ART.Standard, False, True, 2) &
                "   Summe Passiva: " & Zahlformat(LDou_Passiva, ZAHLFORMAT_ART.Standard, False, True, 2) &
                "   Ergebnis: " & Zahlformat(LDou_Aktiva - LDou_Passiva, ZAHLFORMAT_ART.Standard, False, True, 2)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Zwischen_Bilanz_einfach:Auflisten", ex, ex.Message, True, True, False)
        Finally
            OKOFF()
        End Try
    End Sub

    Private Function Seite_auflisten(LListe As ListView, LInt_Seite As Integer, LInt_Vorzeichen As Integer) As Double
        Dim LDou_Summe As Double = 0
        LListe.Items.Clear()
        For I As Integer = 1 To SBK_Modul.SBK_ermitteln(LInt_Seite)
            Dim LDou_Betrag As Double = LInt_Vorzeichen * T_SBK_BILANZ(I, LInt_Seite).summe
            LDou_Summe += LDou_Betrag
            Dim LItem As New ListViewItem(T_SBK_BILANZ(I, LInt_Seite).Nummer)
            LItem.SubItems.Add(T_SBK_BILANZ(I, LInt_Seite).TEXT)
            LItem.SubItems.Add(Zahlformat(LDou_Betrag, ZAHLFORMAT_ART.Standard, False, True, 2))
            LListe.Items.Add(LItem)
        Next
        Return LDou_Summe
    End Function

End Class
