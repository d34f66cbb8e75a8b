''' <summary>
''' Kontenplan-Export: writes the chart of accounts of the booking year to a CSV file (separator
''' ";"): number, short code, name, class, row and account type. Opened by
''' FIBU_Modul.Kontenplan_Export_erstellen_aufrufen.
''' </summary>
Public Class Kontenplan_Export_erstellen
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtDatei As New TextBox
    Friend WithEvents BtnDatei As New Button
    Friend WithEvents BtnExport As New Button
    Friend WithEvents LblStatus As New Label

    Public Sub New()
        Text = "Kontenplan exportieren"
        Controls.Add(New Label With {.Text = "Datei", .Location = New Point(10, 14), .AutoSize = True})
        TxtDatei.Location = New Point(60, 10)
        TxtDatei.Width = 400
        BtnDatei.Text = "..."
        BtnDatei.Location = New Point(470, 9)
        BtnDatei.Width = 30
        BtnExport.Text = "Exportieren"
        BtnExport.Location = New Point(60, 45)
        LblStatus.Location = New Point(60, 80)
        LblStatus.AutoSize = True
        Controls.AddRange({TxtDatei, BtnDatei, BtnExport, LblStatus})
        TxtDatei.Text = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Kontenplan_" & GStr_BuchungsJahr & ".csv")
    End Sub

    Private Sub BtnDatei_Click(sender As Object, e As EventArgs) Handles BtnDatei.Click
        Using LDialog As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv", .FileName = TxtDatei.Text}
            If LDialog.ShowDialog() = DialogResult.OK Then TxtDatei.Text = LDialog.FileName
        End Using
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Try
            LblStatus.Text = Exportieren(TxtDatei.Text) & " Konten exportiert: " & TxtDatei.Text
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontenplan_Export_erstellen:Exportieren", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line per occupied account after a header line and returns the number of accounts.
    ''' </summary>
    Public Function Exportieren(LStr_Datei As String) As Integer
        Dim LInt_Anz As Integer = 0
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
        Using LWriter As New System.IO.StreamWriter(LStr_Datei, False, System.Text.Encoding.UTF8)
            LWriter.WriteLine("Nummer;Kurzzeichen;Name;Klasse;Zeile;Kontenart")
            If IsNothing(KontoDB) Then Return 0
            For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
                For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                    Dim LKonto As FIMANKontenplan = KontoDB(LInt_Zeile, LInt_Klasse)
                    If Not IsNothing(LKonto) AndAlso LKonto.Konto_belegt = 1 Then
                        Dim LInt_Art As Integer = If(GInt_Konten_Arten_Gruppe = 0, LKonto.Kontenart_Gliederung_einfach, LKonto.Kontenart_Gliederung_komplex)
                        LWriter.WriteLine(String.Join(";", {Trim(LKonto.Nummer), Trim(LKonto.Kurzzeichen), Trim(LKonto.Namen1).Replace(";", ","), LInt_Klasse.ToString, LInt_Zeile.ToString, Trim(T_BilanzGliederung_Art(LInt_Art, GInt_Konten_Arten_Gruppe).TEXT)}))
                        LInt_Anz += 1
                    End If
                Next
            Next
        End Using
        Return LInt_Anz
    End Function

End Class
