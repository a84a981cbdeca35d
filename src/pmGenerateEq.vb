''' <summary>
''' Builds an arithmetic expression of numTerms terms from atomModule.atom and returns it as text,
''' keeping the running result in answer by adding or subtracting the compAns value read after each
''' atom call.
''' </summary>
Module pmGenerateEq
    Public Function generateEq(ByVal numTerms As Integer, ByRef answer As Integer) As String
        Dim equation As String
        Dim checker As Boolean = True
        Dim i As Integer
        Dim opId As Integer
        Dim compAns As Integer
        ' The first term is drawn with checker True and every later one with False; a numTerms of
        ' 1 or less returns just this term.
        equation = atomModule.atom(compAns, fPreview.absoluteValue.Checked, checker)
        answer = compAns
        For i = 2 To numTerms
            ' Only addition or only subtraction checked fixes the operator; both or neither picks
            ' 0 or 1 at random.
            If fPreview.addition.Checked = True And fPreview.subtraction.Checked = False Then
                opId = 0
            ElseIf fPreview.addition.Checked = False And fPreview.subtraction.Checked = True Then
                opId = 1
            Else
                opId = randum.Next(0, 2)
            End If
            If opId = 0 Then
                equation += " + " & atomModule.atom(compAns, fPreview.absoluteValue.Checked, Not checker)
                answer += compAns
            Else
                equation += " - " & atomModule.atom(compAns, fPreview.absoluteValue.Checked, Not checker)
                answer -= compAns
            End If
        Next
        Return equation
    End Function
End Module
