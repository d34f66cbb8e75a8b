Imports System.Drawing.Printing

Namespace UserControls

    ''' <summary>
    ''' Prints the columns and rows of a ListView through System.Drawing.Printing: title, header row
    ''' in HeaderColor, optional grid lines, as many pages as needed; Preview shows the print preview.
    ''' </summary>
    Public Class PrintListView

        ''' <summary>
        ''' Column widths on paper: None keeps the widths of the list on screen, AutoSize fits each
        ''' column to its longest text. The other names are the ones the screens use for these two.
        ''' </summary>
        Public Enum SizeColumn
            None = 0
            AutoSize = 1
            No = None
            [False] = None
            Original = None
            Standard = None
            Automatic = AutoSize
            Automatisch = AutoSize
            autom = AutoSize
            AutoSizeColumns = AutoSize
            AdjustToText = AutoSize
            OPTIMAL = AutoSize
            ColumnToLargestDatum = AutoSize
            FillHeader = AutoSize
            Klein = AutoSize
            Mittel = AutoSize
            Middle = AutoSize
            Graph = AutoSize
            SData = AutoSize
            highProperty = AutoSize
        End Enum

        Private ReadOnly MLv As ListView
        Private MInt_Zeile As Integer

        Public Property AutoSizeColumn As SizeColumn = SizeColumn.AutoSize
        Public Property Landscape As Boolean
        Public Property Ueberschrift As String = ""
        Public Property HeaderColor As Color = Color.LightGray
        Public Property GitterlinienZeichnen As Boolean

        Public Sub New()
        End Sub

        Public Sub New(Lv As ListView)
            MLv = Lv
        End Sub

        ''' <summary>Shows the print preview; LStr_Drucker names the printer ("" = default printer).</summary>
        Public Sub Preview(LStr_Drucker As String)
            If MLv Is Nothing Then Exit Sub
            Using LDoc As New PrintDocument()
                If LStr_Drucker <> "" Then LDoc.PrinterSettings.PrinterName = LStr_Drucker
                LDoc.DefaultPageSettings.Landscape = Landscape
                AddHandler LDoc.BeginPrint, Sub() MInt_Zeile = 0
                AddHandler LDoc.PrintPage, AddressOf Seite_drucken
                Using LDlg As New PrintPreviewDialog()
                    LDlg.Document = LDoc
                    Vorschau_einrichten(LDlg, LDoc)
                    LDlg.ShowDialog()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Lets the preview LDlg of LDoc show and print under Mono as on Windows.
        ''' </summary>
        Public Shared Sub Vorschau_einrichten(LDlg As PrintPreviewDialog, LDoc As PrintDocument)
            ' Mono's preview draws each page on an image of the paper standing upright: across, it gets the paper turned.
            AddHandler LDoc.QueryPageSettings, Sub(s, a) If a.PageSettings.Landscape AndAlso LDoc.PrintController.IsPreview Then a.PageSettings.PaperSize = New PaperSize(a.PageSettings.PaperSize.PaperName, a.PageSettings.PaperSize.Height, a.PageSettings.PaperSize.Width) : a.PageSettings.Landscape = False
            ' Mono's preview dialog does not print on its Print button (its first toolbar
            ' button): the document is printed here, to the printer set on it.
            For Each LLeiste As ToolBar In LDlg.Controls.OfType(Of ToolBar)()
                AddHandler LLeiste.ButtonClick, Sub(s, a) If a.Button Is LLeiste.Buttons(0) Then LDoc.PrintController = New StandardPrintController() : LDoc.Print()
            Next
            Schliessen_beschriften(LDlg)
        End Sub

        ''' <summary>
        ''' Mono leaves the text of a preview's close button (a Popup button on its toolbar) undrawn: once the
        ''' preview is shown, that button becomes a standard button that says what it does.
        ''' </summary>
        Public Shared Sub Schliessen_beschriften(LDlg As PrintPreviewDialog)
            AddHandler LDlg.Shown, Sub()
                                       For Each LKnopf As Button In LDlg.Controls.OfType(Of ToolBar)().SelectMany(Function(L) L.Controls.OfType(Of Button)())
                                           LKnopf.FlatStyle = FlatStyle.Standard : LKnopf.Text = "Schließen" : LKnopf.Size = New Size(90, 22)
                                       Next
                                   End Sub
        End Sub

        Private Function Spaltenbreiten(g As Graphics, LFont As Font) As Single()
            Dim LBreiten(MLv.Columns.Count - 1) As Single
            For i As Integer = 0 To MLv.Columns.Count - 1
                If AutoSizeColumn = SizeColumn.None Then
                    LBreiten(i) = MLv.Columns(i).Width
                Else
                    LBreiten(i) = g.MeasureString(MLv.Columns(i).Text, LFont).Width
                    For Each LItem As ListViewItem In MLv.Items
                        If i < LItem.SubItems.Count Then LBreiten(i) = Math.Max(LBreiten(i), g.MeasureString(LItem.SubItems(i).Text, LFont).Width)
                    Next
                    LBreiten(i) += 6
                End If
            Next
            Return LBreiten
        End Function

        Private Sub Zeile_drucken(g As Graphics, LFont As Font, LTexte As String(), LBreiten As Single(), x As Single, y As Single, h As Single, LBrush As Brush)
            For i As Integer = 0 To LBreiten.Length - 1
                Dim LRect As New RectangleF(x, y, LBreiten(i), h)
                If LBrush IsNot Nothing Then g.FillRectangle(LBrush, LRect)
                If i < LTexte.Length Then g.DrawString(LTexte(i), LFont, Brushes.Black, LRect, New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter})
                If GitterlinienZeichnen Then g.DrawRectangle(Pens.Gray, LRect.X, LRect.Y, LRect.Width, LRect.Height)
                x += LBreiten(i)
            Next
        End Sub

        Private Sub Seite_drucken(sender As Object, e As PrintPageEventArgs)
            Dim g As Graphics = e.Graphics
            Dim LFont As Font = MLv.Font
            ' Mono places printed text right only when the page is measured in points (in its
            ' default unit text lands elsewhere and text in a rectangle is clipped away): the margins
            ' (1/100 inch) are laid out in points (1/72 inch). The preview's page is an image of 1/100 inch
            ' a pixel, whose text heeds no page unit: there the points are scaled onto its pixels. Line heights
            ' are read in points (72 dpi) in both.
            If DirectCast(sender, PrintDocument).PrintController.IsPreview Then g.ScaleTransform(1 / 0.72F, 1 / 0.72F) Else g.PageUnit = GraphicsUnit.Point
            Dim LRand As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
            Dim LBreiten As Single() = Spaltenbreiten(g, LFont)
            ' Wider than the page: the page is drawn smaller, columns and text alike, so every text stays whole.
            Dim LSin_Faktor As Single = Math.Min(1.0F, LRand.Width / LBreiten.Sum())
            g.ScaleTransform(LSin_Faktor, LSin_Faktor)
            LRand = New RectangleF(LRand.X / LSin_Faktor, LRand.Y / LSin_Faktor, LRand.Width / LSin_Faktor, LRand.Height / LSin_Faktor)
            Dim y As Single = LRand.Top
            Dim h As Single = LFont.GetHeight(72) + 4

            If Ueberschrift <> "" Then
                Using LTitel As New Font(LFont.FontFamily, LFont.Size + 4, FontStyle.Bold)
                    g.DrawString(Ueberschrift, LTitel, Brushes.Black, LRand.Left, y)
                    y += LTitel.GetHeight(72) + 8
                End Using
            End If

            Dim LKopf As String() = MLv.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray()
            Using LKopfBrush As New SolidBrush(HeaderColor)
                Zeile_drucken(g, LFont, LKopf, LBreiten, LRand.Left, y, h, LKopfBrush)
            End Using
            y += h

            While MInt_Zeile < MLv.Items.Count AndAlso y + h <= LRand.Bottom
                Dim LTexte As String() = MLv.Items(MInt_Zeile).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
                Zeile_drucken(g, LFont, LTexte, LBreiten, LRand.Left, y, h, Nothing)
                y += h
                MInt_Zeile += 1
            End While
            e.HasMorePages = MInt_Zeile < MLv.Items.Count
        End Sub

    End Class

End Namespace
