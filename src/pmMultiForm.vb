''' <summary>
''' Builds each worksheet form from the one question set that pmQuesType fills, keeping per-form
''' copies of questions, answers, choices, correct letters and positions in jagged arrays indexed by
''' form, then question. A question toggle gives each form its own random question order, and an
''' answer toggle reorders each question's four choices and finds the correct letter again. It needs
''' the pmQuesType arrays and totalQuestions set first, and it ends by drawing form 0.
''' </summary>
Module pmMultiForm
Public numberOfForms As Integer
Public wsQues()() As String
Public wsAns()() As String
Public wsLetter()() As String
Public wsAnswerPos()()() As String
Public tempAnswerPos()()() As String
Public wsP()() As String
Dim place As Integer
Dim i As Integer

Dim temp As Integer
Dim rand As Integer
Dim numerator As Integer
Dim denominator As Integer
Dim count As Integer
Dim questionIndex() As Integer
Dim answerIndex() As Integer
Dim tempNumber As Decimal
Dim tempAnswer As Decimal

' * Purpose...
' Copy questions depending on requested number of forms
' Copy answers depending if answers are to be shown
' * Dependencies
' pmGetLetter.getLetter
Public Sub multiForm()
    Dim a As Integer = 0

    ' The number is read from the box's text, picked or typed. Generate stays off while the text
    ' holds no number, as Val would yield 0 and no form would be built.
    numberOfForms = Val(fPreview.numForms.Text) ' Picking number of forms

    For i As Integer = 0 To numberOfForms - 1
        ReDim Preserve wsAnswerPos(i)
        ReDim Preserve wsQues(i)
        ReDim Preserve wsAns(i)
        ReDim Preserve wsLetter(i)
        ReDim Preserve tempAnswerPos(i)
        ReDim Preserve wsP(i)

        ' The index list is rebuilt as 0 to n-1 for each form, so every form starts its shuffle
        ' from the original order.
        For count As Integer = 0 To pmQuesType.question.Length - 1
            ReDim Preserve questionIndex(count)
            questionIndex(count) = count

        Next
        ' Each pass swaps one slot with a random slot from 0 to Length-1, and the slot visited is
        ' the value read from the list as it changes.
        For Each place As Integer In questionIndex

            rand = Int(Rnd() * pmQuesType.question.Length)

            ' swap
            temp = questionIndex(place)
            questionIndex(place) = questionIndex(rand)
            questionIndex(rand) = temp

        Next

        For a = 0 To pmQuesType.totalQuestions - 1
            ReDim Preserve wsAnswerPos(i)(a)
            ReDim Preserve wsQues(i)(a)
            ReDim Preserve wsAns(i)(a)
            ReDim Preserve wsLetter(i)(a)
            ReDim Preserve wsP(i)(a)
            ReDim Preserve tempAnswerPos(i)(a)

            ' Only the first totalQuestions entries of the shuffled index are used, and with the
            ' toggle off the original order is kept.
            wsQues(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.question(questionIndex(a)), pmQuesType.question(a))
            wsAns(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answer(questionIndex(a)), pmQuesType.answer(a))
            wsAnswerPos(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answerPos(questionIndex(a)), pmQuesType.answerPos(a))
            ' tempAnswerPos keeps the unshuffled choices, because the ReDim Preserve below gives
            ' wsAnswerPos(i)(a) a new array, so the choices are read from here while that array is
            ' rewritten.
            tempAnswerPos(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answerPos(questionIndex(a)), pmQuesType.answerPos(a))
            wsLetter(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.letter(questionIndex(a)), pmQuesType.letter(a))
            wsP(i)(a) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.p(questionIndex(a)), pmQuesType.p(a))

            If fPreview.toggleAnswers.Checked = True Then
                For count As Integer = 0 To 3
                    ReDim Preserve answerIndex(count)
                    answerIndex(count) = count
                Next

                For Each place As Integer In answerIndex
                    rand = Int(Rnd() * 4)

                    temp = answerIndex(place)
                    answerIndex(place) = answerIndex(rand)
                    answerIndex(rand) = temp

                Next

                ' Slot count takes the choice that sat at answerIndex(count), so when that old
                ' slot is the correct position p, the letter moves to count. Example: p = 2 and
                ' answerIndex = {3, 2, 0, 1} put the right answer in slot 1, so the letter becomes
                ' getLetter(1).
                For count As Integer = 0 To 3
                    ReDim Preserve wsAnswerPos(i)(a)(count)
                    wsAnswerPos(i)(a)(count) = tempAnswerPos(i)(a)(answerIndex(count))
                    If answerIndex(count) = wsP(i)(a) Then
                        wsLetter(i)(a) = pmGetLetter.getLetter(count)
                    End If
                Next
            End If
        Next
    Next

    pmCreateForm.createWorksheet(0)

End Sub
End Module
