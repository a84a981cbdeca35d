''' <summary>
''' Draws random integers from rightAnswer minus maxNumber up to, not including, maxNumber plus its
''' absolute value, returning the first that differs from rightAnswer.
''' </summary>
Module pmGetWrongAnswer
    Dim wrongAnswer As Integer
    Public Function getWrongAnswer(ByVal rightAnswer As Integer) As Integer
        Do
            wrongAnswer = randum.Next(-1 * fPreview.maxNumber.Value + rightAnswer, fPreview.maxNumber.Value + Math.Abs(rightAnswer))
        Loop While wrongAnswer = rightAnswer
        Return wrongAnswer
    End Function
End Module
