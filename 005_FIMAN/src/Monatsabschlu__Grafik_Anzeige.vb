''' <summary>
''' Monatsabschluss-Grafik: the soll and haben totals of each month of a year (the stored monthly
''' closings, FIMANMonatsabschlussGesamtSummen) as columns. Opened by
''' ModulAufrufe.Aufrufen_Monatsabschluß_Grafik_Anzeige, which sets Jahr first.
''' </summary>
Public Class Monatsabschluß_Grafik_Anzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicGrafik As New PictureBox
    Private MLst_Monate As New List(Of String)
    Private MLst_Soll As New List(Of Double)
    Private MLst_Haben As New List(Of Double)

    Public Property Jahr As String

    Public Sub New()
        Text = "Monatsabschluss - Grafik"
        PicGrafik.Dock = DockStyle.Fill
        PicGrafik.BackColor = Color.White
        Controls.Add(PicGrafik)
    End Sub

    Private Sub Monatsabschluß_Grafik_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Grafik_anzeigen()
    End Sub

    Public Sub Grafik_anzeigen()
        Text = "Monatsabschluss - Grafik " & Jahr
        MLst_Monate.Clear() : MLst_Soll.Clear() : MLst_Haben.Clear()
        For Each LSumme As FIMANMonatsabschlussGesamtSummen In MonatesabschlussSumme_ermitteln(Jahr).OrderBy(Function(s) s.Monat)
            If LSumme.Monat >= 1 And LSumme.Monat <= 12 Then
                MLst_Monate.Add(MonthName(LSumme.Monat, True))
                MLst_Soll.Add(LSumme.SummeSoll)
                MLst_Haben.Add(LSumme.SummeHaben)
            End If
        Next
        PicGrafik.Invalidate()
    End Sub

    Private Sub PicGrafik_Paint(sender As Object, e As PaintEventArgs) Handles PicGrafik.Paint
        Grafik_Erfolgskonten.Saeulen_zeichnen(e.Graphics, PicGrafik.ClientRectangle, MLst_Monate, MLst_Soll, MLst_Haben)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

End Class
