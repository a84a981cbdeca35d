''' <summary>
''' Builds a random term as text, sometimes inside absolute-value bars, and returns its numeric
''' value through value, using fPreview's sign, zero and maximum settings.
''' </summary>
Module atomModule
    Public Function atom(ByRef value As Integer, ByVal incAbs As Boolean, ByVal isFirst As Boolean) As String
        Dim head = IIf(incAbs, IIf(pmQuesType.randum.Next(0, 2) = 0, "|", ""), "")
        Dim sign As String
        If fPreview.positive.Checked And Not fPreview.negative.Checked Then
            sign = ""
        ElseIf fPreview.negative.Checked And Not fPreview.positive.Checked Then
            sign = IIf(isFirst, "-", IIf(head = "|", "-", "(-"))
        Else
            ' With both or neither sign box checked, half the terms are negative, and those
            ' neither first nor barred get a parenthesis.
            sign = IIf(pmQuesType.randum.Next(0, 2) = 0, IIf(head = "|" Or isFirst, "-", "(-"), "")
        End If
        value = pmQuesType.randum.Next(IIf(fPreview.zeroOption.Checked, 0, 1), fPreview.maxNumber.Value + 1)
        Dim question = IIf(value = 0, "0", head & sign & value & IIf(sign = "(-", ")", "") & head)
        ' Bars cancel the minus, so "|-5|" leaves 5 while "(-5)" gives -5.
        value = IIf(sign = "(-" Or sign = "-", IIf(head = "", -value, value), value)
        Return question
    End Function
End Module
