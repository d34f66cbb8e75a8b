Imports System.Windows.Forms.DataVisualization.Charting
''' <summary>
''' Grafik der Erfolgskonten: the year balance of every profit-and-loss account as a bar chart,
''' expenses and income in two series. Opened by Erloese_Vergleich_aufrufen and the Monatsabschluss
''' Start tab.
''' </summary>
Public Class Grafik_Erfolgskonten
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChtErfolgskonten As New Chart

    Public Sub New()
        Text = "Grafik Erfolgskonten"
        ChtErfolgskonten.Dock = DockStyle.Fill
        ChtErfolgskonten.ChartAreas.Add(New ChartArea("Erfolgskonten"))
        ChtErfolgskonten.Legends.Add(New Legend("Legende"))
        ChtErfolgskonten.Series.Add(New Series("Aufwand") With {.ChartType = SeriesChartType.Column})
        ChtErfolgskonten.Series.Add(New Series("Ertrag") With {.ChartType = SeriesChartType.Column})
        Controls.Add(ChtErfolgskonten)
    End Sub

    Private Sub Grafik_Erfolgskonten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Grafik_anzeigen()
    End Sub

    Public Sub Grafik_anzeigen()
        OKON()
        Try
            ChtErfolgskonten.Series("Aufwand").Points.Clear()
            ChtErfolgskonten.Series("Ertrag").Points.Clear()
            SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
            For I As Integer = 1 To SBK_Modul.SBK_ermitteln(2)
                Dim LStr_Konto As String = Trim(T_SBK_BILANZ(I, 2).Nummer)
                ChtErfolgskonten.Series("Aufwand").Points.AddXY(LStr_Konto, T_SBK_BILANZ(I, 2).soll)
                ChtErfolgskonten.Series("Ertrag").Points.AddXY(LStr_Konto, T_SBK_BILANZ(I, 2).haben)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Grafik_Erfolgskonten:Grafik_anzeigen", ex, ex.Message, True, True, False)
        Finally
            OKOFF()
        End Try
    End Sub

End Class
