' Stands in for the outside library "library": a rich text box that prints its own text.
Public Class printRTB
    Inherits RichTextBox

    ''' <summary>
    ''' Prints the text on doc's printer within its margins, page by page, each line in its own font
    ''' size.
    ''' </summary>
    Public Sub PrintRichTextContents(ByVal doc As PrintDocument)
        Dim pages As System.Collections.Generic.List(Of System.Collections.Generic.List(Of System.Collections.Generic.KeyValuePair(Of String, Font))) = Nothing
        Dim pageIndex As Integer = 0
        AddHandler doc.PrintPage,
            Sub(sender As Object, e As PrintPageEventArgs)
                ' The page's units are hundredths of an inch, and a point is a 72nd. Mono's printing
                ' draws each of those units, and each point of a font, a 72nd of an inch wide, so the
                ' drawing is scaled back by 72 / 100. Mono keeps the page before's scale, so it is reset
                ' first.
                If pages Is Nothing Then pages = pageLines.paginate(Me, e.MarginBounds.Height * 72 / 100)
                e.Graphics.ResetTransform()
                e.Graphics.ScaleTransform(72 / 100, 72 / 100)
                Dim y As Single = e.MarginBounds.Top
                For Each line In pages(pageIndex)
                    e.Graphics.DrawString(line.Key, line.Value, Brushes.Black, e.MarginBounds.Left, y)
                    y += line.Value.SizeInPoints * 100 / 72
                Next
                pageIndex += 1
                e.HasMorePages = pageIndex < pages.Count
            End Sub
        doc.Print()
    End Sub
End Class
