''' <summary>
''' Fehlerkorrektur - Bearbeitung (admin tool): recalculates the sums of all accounts of the booking
''' year from their postings (SaldenListe_berechnen) after a confirmation, and then shows the
''' bookings that still have errors.
''' </summary>
Public Class FehlerKorrektur_Bearbeitung
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnKorrektur As New Button
    Friend WithEvents LblStatus As New Label

    Public Sub New()
        Text = "Fehlerkorrektur - Bearbeitung"
        ClientSize = New Size(420, 110)
        BtnKorrektur.Text = "Kontensummen neu berechnen"
        BtnKorrektur.Location = New Point(10, 10)
        BtnKorrektur.AutoSize = True
        LblStatus.Location = New Point(10, 60)
        LblStatus.AutoSize = True
        Controls.AddRange({BtnKorrektur, LblStatus})
    End Sub

    Private Sub BtnKorrektur_Click(sender As Object, e As EventArgs) Handles BtnKorrektur.Click
        If MsgBox("Sollen die Kontensummen des Buchungsjahres " & GStr_BuchungsJahr & " neu berechnet werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text) <> MsgBoxResult.Yes Then Exit Sub
        SaldenListe_berechnen(GStr_BuchungsJahr, GSQLServer)
        LblStatus.Text = "Kontensummen neu berechnet: " & Format(Now, "dd.MM.yyyy HH:mm")
        FehlerKorrektur_Anzeige_Laden()
    End Sub

End Class
