''' <summary>
''' Skontoberechnung: discount amount, amount to pay and the effective annual interest of not
''' taking the discount. Example: 1000 with 2 % within 10 days, net in 30 days gives 20 discount,
''' 980 to pay and 2 / 98 * 360 / 20 = 36.73 % a year. Opened by FIBU_Modul.Skontoberechnung_aufrufen.
''' </summary>
Public Class BWL_SkontoBerechnung
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtBetrag As New TextBox
    Friend WithEvents TxtSkonto As New TextBox
    Friend WithEvents TxtSkontofrist As New TextBox
    Friend WithEvents TxtZahlungsziel As New TextBox
    Friend WithEvents BtnBerechnen As New Button
    Friend WithEvents LblErgebnis As New Label

    Public Sub New()
        Text = "Skontoberechnung"
        ClientSize = New Size(380, 250)
        Dim LInt_Y As Integer = 10
        For Each LFeld As KeyValuePair(Of String, TextBox) In {New KeyValuePair(Of String, TextBox)("Rechnungsbetrag", TxtBetrag),
                                                               New KeyValuePair(Of String, TextBox)("Skonto in %", TxtSkonto),
                                                               New KeyValuePair(Of String, TextBox)("Skontofrist (Tage)", TxtSkontofrist),
                                                               New KeyValuePair(Of String, TextBox)("Zahlungsziel (Tage)", TxtZahlungsziel)}
            Controls.Add(New Label With {.Text = LFeld.Key, .Location = New Point(10, LInt_Y + 3), .AutoSize = True})
            LFeld.Value.Location = New Point(160, LInt_Y)
            Controls.Add(LFeld.Value)
            LInt_Y += 30
        Next
        BtnBerechnen.Text = "Berechnen"
        BtnBerechnen.Location = New Point(160, LInt_Y)
        LblErgebnis.Location = New Point(10, LInt_Y + 35)
        LblErgebnis.AutoSize = True
        Controls.AddRange({BtnBerechnen, LblErgebnis})
        AcceptButton = BtnBerechnen
    End Sub

    ''' <summary>
    ''' Returns the discount, the amount to pay and the effective annual rate in percent (360 days).
    ''' The rate is 0 when the payment target is not after the discount period.
    ''' </summary>
    Public Shared Function Skonto_berechnen(LDou_Betrag As Double, LDou_Skonto As Double, LInt_Frist As Integer, LInt_Ziel As Integer) As Double()
        Dim LDou_Abzug As Double = Math.Round(LDou_Betrag * LDou_Skonto / 100, 2)
        Dim LDou_Zins As Double = 0
        If LInt_Ziel > LInt_Frist And LDou_Skonto < 100 Then LDou_Zins = LDou_Skonto / (100 - LDou_Skonto) * 360 / (LInt_Ziel - LInt_Frist) * 100
        Return {LDou_Abzug, LDou_Betrag - LDou_Abzug, LDou_Zins}
    End Function

    Private Sub BtnBerechnen_Click(sender As Object, e As EventArgs) Handles BtnBerechnen.Click
        Dim LDou_Werte() As Double = Skonto_berechnen(ConvertToDouble(TxtBetrag.Text), ConvertToDouble(TxtSkonto.Text), CInt(Val(TxtSkontofrist.Text)), CInt(Val(TxtZahlungsziel.Text)))
        LblErgebnis.Text = "Skonto: " & Format(LDou_Werte(0), "#,##0.00") & vbCrLf &
                           "Zahlbetrag: " & Format(LDou_Werte(1), "#,##0.00") & vbCrLf &
                           "effektiver Jahreszins: " & Format(LDou_Werte(2), "0.00") & " %"
    End Sub

End Class
