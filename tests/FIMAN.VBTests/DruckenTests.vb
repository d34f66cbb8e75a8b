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

    ' The first page that the preview's document draws, as the preview shows it; the preview is closed.
    Public Shared Function Erste_Vorschauseite(Vorschau As PrintPreviewDialog) As Bitmap
        Dim Seiten As New Printing.PreviewPrintController()
        Vorschau.Document.PrintController = Seiten
        Vorschau.Document.Print()
        Vorschau.Close()
        Return DirectCast(Seiten.GetPreviewPageInfo()(0).Image, Bitmap)
    End Function

    ' Prints the Journal through its Drucken: Einstellen sets the printer settings as a user does, Weiter,
    ' then the preview's Print button; returns the text of the PDF that the PDF printer lays down.
    Private Shared Function Journal_als_PDF(Einstellen As Action(Of Einstellungen_Drucker)) As String
        Dim Ordner = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim Vorher = If(Directory.Exists(Ordner), Directory.GetFiles(Ordner, "*.pdf"), New String() {})
        Dim Gesehen As New List(Of String)
        AuswertungenTests.Zeigen(AuswertungenTests.F.Journal_Anzeige)
        Meldung.MitDialog(Sub(Fo)
                              Gesehen.Add(Fo.GetType().Name)
                              If TypeOf Fo Is Einstellungen_Drucker Then Einstellen(DirectCast(Fo, Einstellungen_Drucker)) : DirectCast(Fo, Einstellungen_Drucker).BtnWeiter.PerformClick()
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
        Return Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Neu & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
    End Function

    <Fact>
    Public Sub Journal_drucken_legt_die_Zeilen_im_PDF_ab()
        Dim Text = Journal_als_PDF(Sub(D)
                                   End Sub)
        Assert.Contains("Test 2", Text)
        Assert.Contains("4210", Text)
    End Sub

    ' A row wider than the page is drawn smaller as a whole: upright and across, with the widths on screen
    ' ("fest") and with the widths of the content ("nach Inhalt"), every date, account number and amount stands whole.
    <Fact>
    Public Sub Journal_drucken_schneidet_keine_Spalte_ab()
        For Each Hoch In {True, False}
            For Each Inhalt In {False, True}
                Dim Woerter = Journal_als_PDF(Sub(D)
                                                  If Hoch Then D.rdbOrientierungHoch.PerformClick() Else D.rdbOrientierungQuer.PerformClick()
                                                  If Inhalt Then D.rdbAutosize.PerformClick() Else D.rdbNone.PerformClick()
                                              End Sub).Split({" "c, vbLf(0)}, StringSplitOptions.RemoveEmptyEntries)
                For Each Wert In {"15.01.2024", "20.02.2024", "10.03.2024", "1000", "8400", "4210", "1200", "1000,00", "300,00", "200,00"}
                    Assert.Contains(Wert, Woerter)
                Next
            Next
        Next
    End Sub

    ' The print preview shows the pages as they print: its document, rendered as the preview renders it, gives
    ' upright a standing page and across a lying one, each with the title, the column headings and every row
    ' of the Journal (a line of dark pixels each).
    <Fact>
    Public Sub Journal_Vorschau_zeigt_Kopf_und_Zeilen()
        For Each Hoch In {True, False}
            Dim Seite As Bitmap = Nothing
            AuswertungenTests.Zeigen(AuswertungenTests.F.Journal_Anzeige)
            Meldung.MitDialog(Sub(Fo)
                                  If TypeOf Fo Is Einstellungen_Drucker Then
                                      If Hoch Then DirectCast(Fo, Einstellungen_Drucker).rdbOrientierungHoch.PerformClick() Else DirectCast(Fo, Einstellungen_Drucker).rdbOrientierungQuer.PerformClick()
                                      DirectCast(Fo, Einstellungen_Drucker).BtnWeiter.PerformClick()
                                  End If
                                  If TypeOf Fo Is PrintPreviewDialog Then Seite = Erste_Vorschauseite(DirectCast(Fo, PrintPreviewDialog))
                              End Sub, Sub() AuswertungenTests.F.Journal_Anzeige.Journal_drucken())
            Assert.Equal(Hoch, Seite.Height > Seite.Width)
            Dim Zeilen = 0, Dunkel = False
            For y = 0 To Seite.Height - 1
                Dim Vorher = Dunkel
                Dunkel = Enumerable.Range(0, Seite.Width).Any(Function(x) Seite.GetPixel(x, y).GetBrightness() < 0.3F)
                If Dunkel AndAlso Not Vorher Then Zeilen += 1
            Next
            Assert.Equal(2 + AuswertungenTests.F.Journal_Anzeige.LvJournal.Items.Count, Zeilen)
        Next
    End Sub

End Class
