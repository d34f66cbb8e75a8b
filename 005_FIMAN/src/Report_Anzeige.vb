''' <summary>
''' Report: a short text report of the booking year - totals of the asset, liability, expense and
''' income accounts and the result. Opened by FIBU_Modul.Report_aufrufen ("report").
''' </summary>
Public Class Report_Anzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtReport As New TextBox

    Public Sub New()
        Text = "Report"
        Size = New Size(520, 360)
        TxtReport.Dock = DockStyle.Fill
        TxtReport.Multiline = True
        TxtReport.ReadOnly = True
        TxtReport.ScrollBars = ScrollBars.Vertical
        TxtReport.Font = New Font(FontFamily.GenericMonospace, 10)
        Controls.Add(TxtReport)
    End Sub

    Private Sub Report_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtReport.Text = Report_erstellen()
    End Sub

    ''' <summary>
    ''' Sums the balances per side (SBK_Modul). Expenses are soll balances and income haben
    ''' balances of the profit-and-loss accounts; the result is income minus expenses.
    ''' </summary>
    Public Function Report_erstellen() As String
        Dim LStr As New System.Text.StringBuilder
        Dim LDou_Aufwand, LDou_Ertrag As Double
        SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
        LStr.AppendLine("Report Buchungsjahr " & GStr_BuchungsJahr & "  (" & Format(Now, "dd.MM.yyyy HH:mm") & ")")
        LStr.AppendLine()
        For Each LInt_Seite As Integer In {0, 1}
            Dim LDou_Summe As Double = 0
            Dim LInt_Anz As Integer = SBK_Modul.SBK_ermitteln(LInt_Seite)
            For I As Integer = 1 To LInt_Anz
                LDou_Summe += T_SBK_BILANZ(I, LInt_Seite).summe
            Next
            LStr.AppendLine(If(LInt_Seite = 0, "Aktiva:   ", "Passiva:  ") & Zahlformat(Math.Abs(LDou_Summe), ZAHLFORMAT_ART.Standard, False, True, 2) & "  (" & LInt_Anz & " Konten)")
        Next
        For I As Integer = 1 To SBK_Modul.SBK_ermitteln(2)
            LDou_Aufwand += T_SBK_BILANZ(I, 2).soll
            LDou_Ertrag += T_SBK_BILANZ(I, 2).haben
        Next
        LStr.AppendLine("Aufwand:  " & Zahlformat(LDou_Aufwand, ZAHLFORMAT_ART.Standard, False, True, 2))
        LStr.AppendLine("Ertrag:   " & Zahlformat(LDou_Ertrag, ZAHLFORMAT_ART.Standard, False, True, 2))
        LStr.AppendLine()
        LStr.AppendLine(If(LDou_Ertrag >= LDou_Aufwand, "Gewinn:   ", "Verlust:  ") & Zahlformat(Math.Abs(LDou_Ertrag - LDou_Aufwand), ZAHLFORMAT_ART.Standard, False, True, 2))
        Return LStr.ToString
    End Function

End Class
