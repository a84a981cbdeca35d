''' <summary>
''' Generates the question set: for each checked term count it makes the requested number of
''' equations, records each right answer and builds four choices with the right one at a random
''' position p, along with its letter. The term counts and how many of each go into a pair of
''' 1-based Collections whose sums give totalQuestions, and the finished arrays are handed to
''' pmMultiForm.multiForm.
''' </summary>
Module pmQuesType
Public question() As String
Public answer() As String
Public answerPos()() As String
Public letter() As String
Public p() As Integer
Public randum As New System.Random(DateTime.Now.Millisecond)
Public cbQuestype As New Collection
Public cbQuestnum As New Collection
Public totalQuestions As Integer


Public numberOfTerms As Integer
Dim rightAnswer As Integer

Dim counter As Integer

Public questList As New ArrayList
Public questRepeat As New ArrayList
Public tempQuestList As New ArrayList

Public Sub questionType()
    totalQuestions = 0
    counter = 0

    If fPreview.twoTerms.Checked = True Then
        cbQuestype.Add(2)
        cbQuestnum.Add(fPreview.twoTermsCount.Value)
        totalQuestions = totalQuestions + fPreview.twoTermsCount.Value
    End If

    If fPreview.threeTerms.Checked = True Then
        cbQuestype.Add(3)
        cbQuestnum.Add(fPreview.threeTermsCount.Value)
        totalQuestions = totalQuestions + fPreview.threeTermsCount.Value
    End If

    If fPreview.fourTerms.Checked = True Then
        cbQuestype.Add(4)
        cbQuestnum.Add(fPreview.fourTermsCount.Value)
        totalQuestions = totalQuestions + fPreview.fourTermsCount.Value
    End If

    If fPreview.fiveTerms.Checked = True Then
        cbQuestype.Add(5)
        cbQuestnum.Add(fPreview.fiveTermsCount.Value)
        totalQuestions = totalQuestions + fPreview.fiveTermsCount.Value
    End If
    Dim wrongAnswers As ArrayList
    Dim tempString As String
    ' Collection indexes start at 1, and b walks the parallel type and count lists together.
    For b = 1 To cbQuestnum.Count
        For a As Object = 0 To cbQuestnum(b) - 1

            ReDim Preserve question(counter)
            ReDim Preserve answer(counter)
            ReDim Preserve answerPos(counter)
            ReDim Preserve letter(counter)
            ReDim Preserve p(counter)

            ' Random.Next excludes its upper bound, so p is 0 to 3, one of the four choice slots.
            p(counter) = randum.Next(0, 4)

            ' Assigning letter of correct answer
            letter(counter) = pmGetLetter.getLetter(p(counter))

            wrongAnswers = New ArrayList

            numberOfTerms = cbQuestype(b)


            question(counter) = pmGenerateEq.generateEq(numberOfTerms, rightAnswer)
            ' answer takes the value rightAnswer holds once generateEq has run.
            answer(counter) = rightAnswer

            ' Generating answer postions

            Do While wrongAnswers.Count < 4
                
                ' The list holds all four choices, not only wrong ones: the slot equal to p gets
                ' the right answer and the others get wrong ones, and a duplicate is skipped so
                ' the loop tries again. Example: p = 2 gives wrong, wrong, right, wrong.
                tempString = IIf(wrongAnswers.Count = p(counter), answer(counter), pmGetWrongAnswer.getWrongAnswer(rightAnswer))
                
                If Not wrongAnswers.Contains(tempString) Then
                    wrongAnswers.Add(tempString)
                End If

            Loop

            For i As Integer = 0 To 3

                ReDim Preserve answerPos(counter)(i)
                answerPos(counter)(i) = wrongAnswers(i)

            Next


            counter += 1
        Next
    Next

    pmMultiForm.multiForm()

End Sub
End Module
