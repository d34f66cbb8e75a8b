''' <summary>
''' Darlehensentwicklung: the yearly course of a loan paid back by a fixed monthly rate - interest,
''' repayment and the remaining debt at the end of each year. Opened by
''' FIBU_Modul.DarlehensEntwicklung_aufrufen.
''' </summary>
Public Class DarlehensEntwicklung
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtDarlehen As New TextBox
    Friend WithEvents TxtZins As New TextBox
    Friend WithEvents TxtRate As New TextBox
    Friend WithEvents BtnBerechnen As New Button
    Friend WithEvents LvEntwicklung As New ListView

    Public Sub New()
        Text = "Darlehensentwicklung"
        Size = New Size(560, 480)
        Dim LPanel As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        For Each LFeld As KeyValuePair(Of String, TextBox) In {New KeyValuePair(Of String, TextBox)("Darlehen", TxtDarlehen),
                                                               New KeyValuePair(Of String, TextBox)("Zins % p.a.", TxtZins),
                                                               New KeyValuePair(Of String, TextBox)("Monatsrate", TxtRate)}
            LPanel.Controls.Add(New Label With {.Text = LFeld.Key, .AutoSize = True})
            LFeld.Value.Width = 80
            LPanel.Controls.Add(LFeld.Value)
        Next
        BtnBerechnen.Text = "Berechnen"
        LPanel.Controls.Add(BtnBerechnen)
        LvEntwicklung.Dock = DockStyle.Fill
        LvEntwicklung.View = View.Details
        LvEntwicklung.GridLines = True
        For Each LStr_Spalte As String In {"Jahr", "Zinsen", "Tilgung", "Restschuld"}
            LvEntwicklung.Columns.Add(LStr_Spalte, 120)
        Next
        Controls.Add(LvEntwicklung)
        Controls.Add(LPanel)
    End Sub

    ''' <summary>
    ''' Monthly interest is rest * rate / 1200; the rest of the monthly payment repays the loan.
    ''' Returns one row (interest, repayment, remaining debt) per year, at most 100 years; a rate
    ''' that does not exceed the first month's interest gives no rows.
    ''' </summary>
    Public Shared Function Entwicklung(LDou_Darlehen As Double, LDou_Zins As Double, LDou_Rate As Double) As List(Of Double())
        Dim LListe As New List(Of Double())
        Dim LDou_Rest As Double = LDou_Darlehen
        If LDou_Rate <= LDou_Darlehen * LDou_Zins / 1200 Then Return LListe
        Do While LDou_Rest > 0.005 And LListe.Count < 100
            Dim LDou_Zinsen As Double = 0, LDou_Tilgung As Double = 0
            For LInt_Monat As Integer = 1 To MonateProJahr
                If LDou_Rest <= 0.005 Then Exit For
                Dim LDou_Z As Double = Math.Round(LDou_Rest * LDou_Zins / 1200, 2)
                Dim LDou_T As Double = Math.Min(LDou_Rate - LDou_Z, LDou_Rest)
                LDou_Zinsen += LDou_Z
                LDou_Tilgung += LDou_T
                LDou_Rest -= LDou_T
            Next
            LListe.Add({LDou_Zinsen, LDou_Tilgung, Math.Max(LDou_Rest, 0)})
        Loop
        Return LListe
    End Function

    Private Sub BtnBerechnen_Click(sender As Object, e As EventArgs) Handles BtnBerechnen.Click
        LvEntwicklung.Items.Clear()
        Dim LInt_Jahr As Integer = 0
        For Each LZeile As Double() In Entwicklung(ConvertToDouble(TxtDarlehen.Text), ConvertToDouble(TxtZins.Text), ConvertToDouble(TxtRate.Text))
            LInt_Jahr += 1
            Dim LItem As New ListViewItem(LInt_Jahr.ToString)
            LItem.SubItems.AddRange({Format(LZeile(0), "#,##0.00"), Format(LZeile(1), "#,##0.00"), Format(LZeile(2), "#,##0.00")})
            LvEntwicklung.Items.Add(LItem)
        Next
        If LInt_Jahr = 0 Then Agenten_Speak("Darlehen", "Die Rate muss höher als die Zinsen des ersten Monats sein.", True, True)
    End Sub

End Class
