Imports System.IO
Imports System.Linq
Imports FIMAN

' Printing: the Journal's Drucken goes through the printer settings and the print preview to the
' machine's default printer (CUPS with the PDF printer, see README), whose PDF holds the rows on screen.
Public Class DruckenTests
    Implements IClassFixture(Of AuswertungMandant)

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
    End Sub

    ' Clicks the Print button (the first) of the print preview's toolbar, as a user does.
    Private Shared Sub Drucken_klicken(Vorschau As Form)
        Dim Leiste = Vorschau.Controls.OfType(Of ToolBar)().First()
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Leiste, {New ToolBarButtonClickEventArgs(Leiste.Buttons(0))})
    End Sub

    <Fact>
    Public Sub Journal_drucken_legt_die_Zeilen_im_PDF_ab()
        Dim Ordner = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim Vorher = If(Directory.Exists(Ordner), Directory.GetFiles(Ordner, "*.pdf"), New String() {})
        Dim Gesehen As New List(Of String)
        AuswertungenTests.Zeigen(AuswertungenTests.F.Journal_Anzeige)
        Meldung.MitDialog(Sub(Fo)
                              Gesehen.Add(Fo.GetType().Name)
                              If TypeOf Fo Is Einstellungen_Drucker Then DirectCast(Fo, Einstellungen_Drucker).BtnWeiter.PerformClick()
                              If TypeOf Fo Is PrintPreviewDialog Then Drucken_klicken(Fo) : Fo.Close()
                          End Sub, Sub() AuswertungenTests.F.Journal_Anzeige.Journal_drucken())
        Assert.Equal({"Einstellungen_Drucker", "PrintPreviewDialog"}, Gesehen.Distinct())

        Dim Neu As String = Nothing
        For i = 1 To 60
            If Directory.Exists(Ordner) Then Neu = Directory.GetFiles(Ordner, "*.pdf").Except(Vorher).FirstOrDefault()
            If Neu IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(Neu)
        Threading.Thread.Sleep(1000)
        Dim Text = Process.Start(New ProcessStartInfo("pdftotext", """" & Neu & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Assert.Contains("Test 2", Text)
        Assert.Contains("4210", Text)
    End Sub

End Class
