''' <summary>
''' Maps a zero-based integer to one of four uppercase letters counting from A, so 2 becomes C and 3
''' becomes D.
''' </summary>
Module pmGetLetter
    Public Function getLetter(ByVal x As Integer) As String
        ' This starting value is what gets returned whenever no case below assigns a letter.
        Dim letter As String = ""
        ' Any value outside 0 to 3 returns an empty string.
        Select Case x
            Case 0
                letter = "A"
            Case 1
                letter = "B"
            Case 2
                letter = "C"
            Case 3
                letter = "D"
        End Select
        Return letter
    End Function
End Module
