' Stands in for the outside library "library": the page layout that toPDF and printRTB share.
Imports System.Collections.Generic

Friend Module pageLines
    ''' <summary>
    ''' Splits the box's lines into pages that are pageHeight points tall. Each line is as tall as the
    ''' size of its font, so the worksheet's spacing lines keep their height. A form feed starts a new
    ''' page, and so does a line that no longer fits; a blank line that no longer fits fills the rest of
    ''' the page and is not carried over.
    ''' </summary>
    Friend Function paginate(ByVal box As RichTextBox, ByVal pageHeight As Double) As List(Of List(Of KeyValuePair(Of String, Font)))
        Dim pages As New List(Of List(Of KeyValuePair(Of String, Font)))
        Dim used As Double = 0
        Dim lines() As String = box.Lines
        pages.Add(New List(Of KeyValuePair(Of String, Font)))
        For i As Integer = 0 To lines.Length - 1
            ' A line's size is that of its first character, or of its line break when it is blank. The
            ' last line may have neither, and keeps the box's font.
            Dim lineFont As Font = box.Font
            Dim lineStart As Integer = box.GetFirstCharIndexFromLine(i)
            If lineStart < box.TextLength Then
                box.Select(lineStart, 1)
                lineFont = If(box.SelectionFont, box.Font)
            End If
            Dim pieces() As String = lines(i).Split(ChrW(12))
            For p As Integer = 0 To pieces.Length - 1
                If p > 0 Then
                    pages.Add(New List(Of KeyValuePair(Of String, Font)))
                    used = 0
                End If
                ' Only the text after a form feed makes a line of its own.
                If p = pieces.Length - 1 OrElse pieces(p) <> "" Then
                    If used > 0 And used + lineFont.SizeInPoints > pageHeight Then
                        pages.Add(New List(Of KeyValuePair(Of String, Font)))
                        used = 0
                        If pieces(p).Trim() = "" Then Continue For
                    End If
                    pages(pages.Count - 1).Add(New KeyValuePair(Of String, Font)(pieces(p), lineFont))
                    used += lineFont.SizeInPoints
                End If
            Next
        Next
        pages.RemoveAll(Function(page) page.Count = 0)
        Return pages
    End Function
End Module
