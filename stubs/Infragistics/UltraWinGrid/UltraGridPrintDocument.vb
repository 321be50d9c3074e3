' Stand-in for the Infragistics UltraGridPrintDocument of the Grid program, written from the program's calls:
' prints its Grid's visible columns (by VisiblePosition, bold captions on top) and visible rows as cell text, page after page.
Imports System.Drawing.Printing
Namespace Infragistics.Win.UltraWinGrid
    Public Class UltraGridPrintDocument
        Inherits PrintDocument

        Private lines As List(Of String())
        Private widths As Single()
        Private nextLine As Integer

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Grid As UltraGrid

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            Dim cols As New List(Of UltraGridColumn)
            ' Only the first band's visible columns and the top-level rows are printed here, so
            ' child bands are left out, unlike the Infragistics class, which can print a
            ' hierarchical grid.
            For Each c As UltraGridColumn In Grid.DisplayLayout.Bands(0).Columns
                If Not c.Hidden Then cols.Add(c)
            Next
            cols = cols.OrderBy(Function(c) c.Header.VisiblePosition).ToList()
            lines = New List(Of String()) From {cols.Select(Function(c) c.Header.Caption).ToArray()}
            For Each r As UltraGridRow In Grid.Rows
                If Not r.IsFilteredOut Then lines.Add(cols.Select(Function(c) r.Cells(c.Key).Text).ToArray())
            Next
            widths = Nothing
            nextLine = 1
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area As Rectangle = e.MarginBounds
            ' Every cell is drawn as plain black text in one fixed sans-serif font, whereas the
            ' Infragistics class prints with the grid's own appearances.
            Using font As New Font(FontFamily.GenericSansSerif, 9), bold As New Font(font, FontStyle.Bold)
                If widths Is Nothing Then
                    widths = New Single(lines(0).Length - 1) {}
                    For Each l In lines
                        For i = 0 To l.Length - 1
                            widths(i) = Math.Max(widths(i), e.Graphics.MeasureString(l(i), bold).Width + 6)
                        Next
                    Next
                    Dim scale As Single = Math.Min(1.0F, area.Width / Math.Max(1.0F, widths.Sum()))
                    widths = widths.Select(Function(w) w * scale).ToArray()
                End If
                Dim rowHeight As Single = font.GetHeight(e.Graphics) + 4
                Dim y As Single = area.Top
                DrawLine(e.Graphics, lines(0), bold, area.Left, y, rowHeight)
                y += rowHeight
                Do While nextLine < lines.Count AndAlso y + rowHeight <= area.Bottom
                    DrawLine(e.Graphics, lines(nextLine), font, area.Left, y, rowHeight)
                    y += rowHeight
                    nextLine += 1
                Loop
            End Using
            e.HasMorePages = nextLine < lines.Count
        End Sub

        ' The pages drawn onto A4 bitmaps (100 dpi, one-inch margins) by this document's own print events, for the preview:
        ' PrintDocument.Print needs an installed printer, which the preview does not.
        Friend Function PreviewPages() As List(Of Image)
            Dim pages As New List(Of Image)
            If Grid Is Nothing Then Return pages
            Dim page As New Rectangle(0, 0, 827, 1169)
            Dim margins As Rectangle = Rectangle.Inflate(page, -100, -100)
            OnBeginPrint(New PrintEventArgs)
            Dim more As Boolean = True
            Do While more
                Dim bmp As New Bitmap(page.Width, page.Height)
                bmp.SetResolution(100, 100)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, margins, page, DefaultPageSettings)
                    OnPrintPage(e)
                    more = e.HasMorePages
                End Using
                pages.Add(bmp)
            Loop
            OnEndPrint(New PrintEventArgs)
            Return pages
        End Function

        Private Sub DrawLine(ByVal g As Graphics, ByVal texts As String(), ByVal font As Font, ByVal x As Single, ByVal y As Single, ByVal height As Single)
            Using format As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter}
                For i = 0 To texts.Length - 1
                    g.DrawString(texts(i), font, Brushes.Black, New RectangleF(x, y, widths(i), height), format)
                    x += widths(i)
                Next
            End Using
        End Sub
    End Class
End Namespace
