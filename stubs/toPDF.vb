' Stands in for the outside library "library": writes a text box to a PDF file through PDFsharp.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Public Class toPDF
    ''' <summary>
    ''' Writes the box's text to fileName, each line in its own font size. Margins and page size are in
    ''' inches; lines are not wrapped at the right margin. Title and subject go into the document's
    ''' information.
    ''' </summary>
    Public Sub toPDF(ByVal box As RichTextBox, ByVal leftMargin As Double, ByVal rightMargin As Double, ByVal topMargin As Double, ByVal bottomMargin As Double, ByVal pageWidth As Double, ByVal pageHeight As Double, ByVal title As String, ByVal subject As String, ByVal fileName As String)
        If GlobalFontSettings.FontResolver Is Nothing Then
            GlobalFontSettings.FontResolver = New monoFontResolver
        End If
        Dim document As New PdfDocument
        document.Info.Title = title
        document.Info.Subject = subject
        For Each lines In pageLines.paginate(box, (pageHeight - topMargin - bottomMargin) * 72)
            Dim page As PdfPage = document.AddPage()
            page.Width = XUnit.FromInch(pageWidth)
            page.Height = XUnit.FromInch(pageHeight)
            Using graphics As XGraphics = XGraphics.FromPdfPage(page)
                Dim y As Double = topMargin * 72
                For Each line In lines
                    If line.Key.Trim() <> "" Then
                        graphics.DrawString(line.Key, New XFont(line.Value.Name, line.Value.SizeInPoints), XBrushes.Black, leftMargin * 72, y, XStringFormats.TopLeft)
                    End If
                    y += line.Value.SizeInPoints
                Next
            End Using
        Next
        document.Save(fileName)
    End Sub

    ''' <summary>
    ''' Every font is read from Liberation Mono, the monospaced font that Debian's fonts-liberation
    ''' installs in place of Courier New.
    ''' </summary>
    Private Class monoFontResolver
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("LiberationMono-Regular")
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes("/usr/share/fonts/truetype/liberation/" & faceName & ".ttf")
        End Function
    End Class
End Class
