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
    Private tp As New TabPage("Zwischenbilanz")
    Private pForm As Hauptmenue_MDIForm

    Public Sub New()
        Text = "Zwischenbilanz"
        Dim LSplit As New SplitContainer With {.Dock = DockStyle.Fill}
        For Each LListe As ListView In {LvAktiv, LvPassiv}
            LListe.Dock = DockStyle.Fill
            LListe.View = View.Details
            LListe.FullRowSelect = True
            LListe.GridLines = True
            LListe.Columns.Add(If(LListe Is LvAktiv, "Aktiva", "Passiva"), 120)
            LListe.Columns.Add("Kontobezeichnung", 200)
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
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Auflisten()
    End Sub

    ' Its tab and ribbon (Modul beenden) follow the window.
    Private Sub Zwischen_Bilanz_einfach_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Hauptmenue_MDIForm.SetMode(New FIMANAnsicht With {.Titel = Text, .TabStart = True, .GroupModul = True, .TextExit = My.Resources.SpracheRessource.strModulBeenden})
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(Text, Modul.FIBU_ZwischenbilanzErstellen, True, pForm, tp)
    End Sub

    Private Sub Zwischen_Bilanz_einfach_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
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
