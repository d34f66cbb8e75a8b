''' <summary>
''' Bilanzgliederung-Export: writes the account types of the balance outline in use
''' (T_BilanzGliederung_Art of GInt_Konten_Arten_Gruppe) to a CSV file (separator ";"). Opened by
''' FIBU_Modul.Bilanz_GliederungExport_aufrufen.
''' </summary>
Public Class Bilanz_Gliederung_erstellen_Export
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtDatei As New TextBox
    Friend WithEvents BtnExport As New Button
    Friend WithEvents LblStatus As New Label

    Public Sub New()
        Text = "Bilanzgliederung exportieren"
        Controls.Add(New Label With {.Text = "Datei", .Location = New Point(10, 14), .AutoSize = True})
        TxtDatei.Location = New Point(60, 10)
        TxtDatei.Width = 400
        BtnExport.Text = "Exportieren"
        BtnExport.Location = New Point(60, 45)
        LblStatus.Location = New Point(60, 80)
        LblStatus.AutoSize = True
        Controls.AddRange({TxtDatei, BtnExport, LblStatus})
        TxtDatei.Text = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Bilanzgliederung.csv")
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Try
            LblStatus.Text = Exportieren(TxtDatei.Text) & " Kontenarten exportiert: " & TxtDatei.Text
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Bilanz_Gliederung_erstellen_Export:Exportieren", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' One line per account type with a text: index, text, type code (ART2), side (ART3) and
    ''' closing (0 balance sheet, 1 profit and loss). Returns the number of lines.
    ''' </summary>
    Public Function Exportieren(LStr_Datei As String) As Integer
        Dim LInt_Anz As Integer = 0
        Using LWriter As New System.IO.StreamWriter(LStr_Datei, False, System.Text.Encoding.UTF8)
            LWriter.WriteLine("Index;Text;Art;Seite;Abschluss")
            For I As Integer = 0 To FIMANKontenplan.GCInt_MaxKonten_Arten
                Dim LArt = T_BilanzGliederung_Art(I, GInt_Konten_Arten_Gruppe)
                If Trim(LArt.TEXT & "") <> "" Then
                    LWriter.WriteLine(String.Join(";", {I.ToString, Trim(LArt.TEXT).Replace(";", ","), Trim(LArt.ART2 & ""), LArt.ART3.ToString, LArt.ABSCHLUSS_AUF.ToString}))
                    LInt_Anz += 1
                End If
            Next
        End Using
        Return LInt_Anz
    End Function

End Class
