''' <summary>
''' Kontokorrent: interest of an account for the booking year up to a key date, by the balance
''' between two postings times its days (360-day year). A soll balance earns the credit rate, a
''' haben balance costs the debit rate. Opened by FIBU_Modul.Kontokorrent_aufrufen.
''' </summary>
Public Class KontoKorrent_Berechnung
    Inherits System.Windows.Forms.Form

    Friend WithEvents CboKonto As New ComboBox
    Friend WithEvents TxtHabenZins As New TextBox
    Friend WithEvents TxtSollZins As New TextBox
    Friend WithEvents DtpStichtag As New DateTimePicker
    Friend WithEvents BtnBerechnen As New Button
    Friend WithEvents LblErgebnis As New Label

    Public Sub New()
        Text = "Kontokorrent"
        ClientSize = New Size(420, 260)
        Dim LInt_Y As Integer = 10
        For Each LFeld As KeyValuePair(Of String, Control) In {New KeyValuePair(Of String, Control)("Konto", CboKonto),
                                                               New KeyValuePair(Of String, Control)("Guthabenzins %", TxtHabenZins),
                                                               New KeyValuePair(Of String, Control)("Sollzins %", TxtSollZins),
                                                               New KeyValuePair(Of String, Control)("Stichtag", DtpStichtag)}
            Controls.Add(New Label With {.Text = LFeld.Key, .Location = New Point(10, LInt_Y + 3), .AutoSize = True})
            LFeld.Value.Location = New Point(140, LInt_Y)
            LFeld.Value.Width = 250
            Controls.Add(LFeld.Value)
            LInt_Y += 30
        Next
        BtnBerechnen.Text = "Berechnen"
        BtnBerechnen.Location = New Point(140, LInt_Y)
        LblErgebnis.Location = New Point(10, LInt_Y + 35)
        LblErgebnis.AutoSize = True
        Controls.AddRange({BtnBerechnen, LblErgebnis})
    End Sub

    Private Sub KontoKorrent_Berechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpStichtag.Value = New Date(CInt(GStr_BuchungsJahr), 12, 31)
        CboKonto.Items.Clear()
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
        If IsNothing(KontoDB) Then Exit Sub
        For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
            For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) AndAlso KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then CboKonto.Items.Add(Trim(KontoDB(LInt_Zeile, LInt_Klasse).Nummer))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Postings are (date, soll minus haben). Returns {credit interest, debit interest}. Example:
    ''' 1000 soll on 01.01., key date 31.12. (364 days), 1 % gives 1000 * 364 * 1 / 36000 = 10.11.
    ''' Postings after the key date are left out.
    ''' </summary>
    Public Shared Function Zinsen_berechnen(LLst_Buchungen As List(Of KeyValuePair(Of Date, Double)), LDat_Stichtag As Date, LDou_HabenZins As Double, LDou_SollZins As Double) As Double()
        Dim LDou_Guthaben, LDou_Schuld, LDou_Saldo As Double
        Dim LDat_Vorher As Date = Date.MinValue
        For Each LBuchung In LLst_Buchungen.Where(Function(b) b.Key <= LDat_Stichtag).OrderBy(Function(b) b.Key).Concat({New KeyValuePair(Of Date, Double)(LDat_Stichtag, 0)})
            If LDat_Vorher <> Date.MinValue Then
                Dim LInt_Tage As Integer = (LBuchung.Key - LDat_Vorher).Days
                If LDou_Saldo > 0 Then LDou_Guthaben += LDou_Saldo * LInt_Tage Else LDou_Schuld -= LDou_Saldo * LInt_Tage
            End If
            LDou_Saldo += LBuchung.Value
            LDat_Vorher = LBuchung.Key
        Next
        Return {Math.Round(LDou_Guthaben * LDou_HabenZins / 36000, 2), Math.Round(LDou_Schuld * LDou_SollZins / 36000, 2)}
    End Function

    Private Sub BtnBerechnen_Click(sender As Object, e As EventArgs) Handles BtnBerechnen.Click
        Try
            Dim LLst As New List(Of KeyValuePair(Of Date, Double))
            For Each LKo As FIMANKontoauszug In FIMANKontoauszug.ReadlisteJahrKonto(GStr_BuchungsJahr, CboKonto.Text, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                LLst.Add(New KeyValuePair(Of Date, Double)(LKo.Datum.Date, LKo.BetragSEinzelbuchung - LKo.BetragHEinzelbuchung))
            Next
            Dim LDou_Zinsen() As Double = Zinsen_berechnen(LLst, DtpStichtag.Value.Date, ConvertToDouble(TxtHabenZins.Text), ConvertToDouble(TxtSollZins.Text))
            LblErgebnis.Text = "Guthabenzinsen: " & Format(LDou_Zinsen(0), "#,##0.00") & vbCrLf &
                               "Sollzinsen: " & Format(LDou_Zinsen(1), "#,##0.00") & vbCrLf &
                               "Saldo: " & Format(LDou_Zinsen(0) - LDou_Zinsen(1), "#,##0.00")
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontoKorrent_Berechnung:Berechnen", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Class
