''' <summary>
''' Lays out one worksheet copy as text in fPreview's question box and its answer key in the answer
''' box, taking layout options from fPreview and the title and instructions from fHeader.
''' createWorksheet first works out how many pages are needed and how many problems fit on the first
''' page, then writes each page as rows of two problems. Vertical spacing comes from giving the
''' blank line between rows a font size computed from the free lines on the page, plus a filler line
''' after the last row sized from the points already used. Problem text and choices come from
''' pmMultiForm's arrays for formNumber, indexed up to totalQuestions - 1.
''' </summary>
Module pmCreateForm
    ''' <summary>
    ''' Problems not yet written when the current page started, recalculated at the top of each
    ''' page, so after the call it holds the last page's value.
    ''' </summary>
    Public questionsRemaining As Integer
    Public totalPages As Integer
    Public finalLine As Integer
    Public Sub createWorksheet(ByVal formNumber As Integer)
        Dim i As Integer
        Dim separatorCounter As Integer
        Dim leadSpace As Integer
        Dim index As Integer
        Dim linesPerPage As Integer
        Dim totalPageLines As Integer
        Dim otherLines As Integer
        Dim headerCheck As Boolean
        Dim instructionCheck As Boolean
        Dim lineSpacing As Integer
        Dim numQues As Integer
        Dim numCols As Integer
        Dim vCalibrationLines As Integer
        Dim col1ProblemIndex As Integer
        Dim col2ProblemIndex As Integer
        Dim loopPage As Integer
        ' Both flags are True when the field is blank, so False means the title or instructions
        ' will be printed.
        headerCheck = IIf(fHeader.title.Text = "", True, False)
        instructionCheck = IIf(fHeader.instructions.Text = "", True, False)
        With fPreview
            ' Lines available on a page, four fewer when saveOneOnly is enabled.
            totalPageLines = IIf(.saveOneOnly.Enabled, 56, 60)
            ' Lines one problem row takes: six with multiple choice (problem, blank line and four
            ' choices), otherwise one.
            lineSpacing = IIf(.multChoice.Checked, 6, 1)
            numQues = .maxProblems.Value
            If fHeader.DandP.Checked Then
                .questionPreview.AppendText("Date:___/___/______    Period:___" & Space(12) & "Name:______________________" & vbLf & vbLf)
            Else
                .questionPreview.AppendText(Space(45) & "Name:______________________" & vbLf & vbLf)
            End If
            If headerCheck = False Then
                ' Centres the title around column 37, so a 20-character title gets 27 leading
                ' spaces.
                .questionPreview.AppendText(Space(37 - Len(fHeader.title.Text) / 2) & fHeader.title.Text & vbLf & vbLf)
            End If
            If instructionCheck = False Then
                .questionPreview.AppendText(fHeader.instructions.Text & vbLf & vbLf)
            End If
            'If the header is complete, but the instructions aren't, or vice versa:
            If (headerCheck = False And instructionCheck = True) Or (instructionCheck = False And headerCheck = True) Then
                ' At the maximum limit the first page holds two fewer problems with multiple
                ' choice, and later pages hold the full limit. Example: limit 20, multiple choice,
                ' 25 questions: 26 exceeds 18, so pages = Ceiling((25 - 18) / 20) + 1 = 2.
                ' Otherwise an odd count is rounded up to even and divided by the limit, so 25
                ' questions at a limit of 10 give 3 pages.
                If .maxProblems.Value = .maxProblems.Maximum Then
                    totalPages = IIf(totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1) <= .maxProblems.Value - IIf(.multChoice.Checked, 2, 0), 1, Math.Ceiling((totalQuestions - (.maxProblems.Value - IIf(.multChoice.Checked, 2, 0))) / .maxProblems.Value) + 1)
                Else
                    totalPages = Math.Ceiling((totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1)) / .maxProblems.Value)
                End If
                ' The name line and one header field, each followed by a blank line, take four
                ' lines off the page.
                linesPerPage = totalPageLines - 4
                ' numCols ends up as the number of problems placed on the first page, rounded up
                ' to an even count when everything fits on one page.
                If totalPages = 1 Then
                     numCols = IIf(totalQuestions Mod 2 = 0, totalQuestions, totalQuestions + 1)
                Else
                    If .maxProblems.Value = .maxProblems.Maximum Then
                        numCols = .maxProblems.Value - IIf(.multChoice.Checked, 2, 0)
                    Else
                        numCols = .maxProblems.Value
                    End If
                End If
                'Otherwise, if the header AND instructions are blank:
            ElseIf headerCheck = True And instructionCheck = True Then
                If .maxProblems.Value = .maxProblems.Maximum Then
                    ' With no header text the first page gets the full limit, so every page is
                    ' counted at the limit.
                    totalPages = IIf(totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1) <= .maxProblems.Value, 1, Math.Ceiling(totalQuestions / .maxProblems.Maximum))
                Else
                    totalPages = Math.Ceiling((totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1)) / .maxProblems.Value)
                End If
                linesPerPage = totalPageLines - 2
                If totalPages = 1 Then
                    numCols = IIf(totalQuestions Mod 2 = 0, totalQuestions, totalQuestions + 1)
                Else
                    numCols = .maxProblems.Value
                End If
                'Otherwise (if neither the header nor instructions fields are blank:)
            ElseIf headerCheck = False And instructionCheck = False Then

                If .maxProblems.Value = .maxProblems.Maximum Then
                    totalPages = IIf(totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1) <= .maxProblems.Value - IIf(.multChoice.Checked, 2, 0), 1, Math.Ceiling((totalQuestions - (.maxProblems.Value - IIf(.multChoice.Checked, 2, 0))) / .maxProblems.Value) + 1)
                Else
                    totalPages = Math.Ceiling((totalQuestions + IIf(totalQuestions Mod 2 = 0, 0, 1)) / .maxProblems.Value)
                End If
                linesPerPage = totalPageLines - 6
                If totalPages = 1 Then
                    numCols = IIf(totalQuestions Mod 2 = 0, totalQuestions, totalQuestions + 1)
                Else
                    If .maxProblems.Value = .maxProblems.Maximum Then
                        numCols = .maxProblems.Value - IIf(.multChoice.Checked, 2, 0)
                    Else
                        numCols = .maxProblems.Value
                    End If
                End If
            End If

            ' index is the position of the first problem on the current page; it starts at zero
            ' and advances by the problems written.
            For loopPage = 1 To totalPages
                leadSpace = 0
                questionsRemaining = totalQuestions - index

                ' On the first page with header text, vCalibrationLines is the number of rows and
                ' leadSpace starts at 12 points per header line already written, counting two more
                ' lines when saveOneOnly is enabled.
                If loopPage = 1 And ((headerCheck = False And instructionCheck = True) Or (instructionCheck = False And headerCheck = True)) Then
                    vCalibrationLines = numCols / 2
                    leadSpace = 12 * IIf(.saveOneOnly.Enabled, 4, 2)
                ElseIf loopPage = 1 And (headerCheck = False And instructionCheck = False) Then
                    vCalibrationLines = numCols / 2
                    leadSpace = 12 * IIf(.saveOneOnly.Enabled, 6, 4)
                ElseIf questionsRemaining / numQues >= 1 Then
                    vCalibrationLines = numQues / 2
                    leadSpace = 0
                Else
                    vCalibrationLines = IIf(questionsRemaining Mod 2 <> 0, (questionsRemaining + 1) / 2, questionsRemaining / 2)
                    leadSpace = 0
                End If

                'Calibrating the spacing, depending upon the number of lines on the page:
                If totalPages = 1 Then
                    ' otherLines is the gap font size: the lines left after the rows, shared among
                    ' the rows at 12 points per line. leadSpace adds the points used by rows and
                    ' gaps. Example: 10 questions, no multiple choice, one header field,
                    ' saveOneOnly disabled: linesPerPage is 56, five rows, gap Truncate((56 - 5) /
                    ' 5 * 12) = 122, and leadSpace = 24 + 60 + 4 * 122 = 572.
                    If totalQuestions Mod 2 = 0 Then
                        'When there is an even number of questions
                        otherLines = Math.Truncate((linesPerPage - (totalQuestions / 2) * lineSpacing) / (totalQuestions / 2) * 12)
                        leadSpace = leadSpace + ((totalQuestions / 2 * 12 * lineSpacing) + (otherLines * ((totalQuestions / 2) - 1)))
                    Else
                        'When there is an odd number of questions
                        otherLines = Math.Truncate((linesPerPage - ((totalQuestions + 1) / 2) * lineSpacing) / ((totalQuestions + 1) / 2) * 12)
                        leadSpace = leadSpace + (((totalQuestions + 1) / 2) * 12 * lineSpacing + (otherLines * (((totalQuestions + 1) / 2) - 1)))
                    End If
                ElseIf loopPage = 1 Then
                    otherLines = Math.Truncate(((linesPerPage - ((numCols / 2) * lineSpacing)) / (numCols / 2)) * 12)
                    leadSpace = leadSpace + ((numCols / 2 * 12 * lineSpacing) + (otherLines * ((numCols / 2) - 1)))
                Else
                    ' Later pages have no header, so all of totalPageLines is shared among
                    ' full-limit rows; a short last page keeps that gap and counts only its own
                    ' rows.
                    otherLines = Math.Truncate(((totalPageLines - (.maxProblems.Value / 2) * lineSpacing) / (.maxProblems.Value / 2)) * 12)
                    If questionsRemaining > .maxProblems.Value Then
                        leadSpace = leadSpace + ((.maxProblems.Value / 2 * 12 * lineSpacing) + (otherLines * ((.maxProblems.Value / 2) - 1)))
                    Else
                        leadSpace = leadSpace + IIf(questionsRemaining Mod 2 = 0, ((questionsRemaining / 2 * 12 * lineSpacing) + (otherLines * ((questionsRemaining / 2) - 1))), ((((questionsRemaining + 1) / 2 * 12) * lineSpacing) + (otherLines * (((questionsRemaining + 1) / 2) - 1))))
                    End If
                End If

                'If the user selects the "Separator" checkbox:
                If .separator.Checked = True Then
                    ' Takes a 12-point line off each gap to make room for the underscore row
                    ' written after it.
                    otherLines = otherLines - 12
                End If

                For i = index To index + vCalibrationLines - 1
                    ' With vertical numbering the left column runs down the page and the right
                    ' column continues from it, so five rows from 0 pair problems 1 and 6.
                    ' Otherwise problems go across in pairs numbered from separatorCounter, which
                    ' counts rows over all pages and is never reset.
                    col1ProblemIndex = IIf(.verticalNumbering.Checked, i, 2 * separatorCounter)
                    col2ProblemIndex = IIf(.verticalNumbering.Checked, i + vCalibrationLines, 2 * separatorCounter + 1)
                    ' On the last page an odd remainder leaves the final row with a single
                    ' problem, so only the left column is written.
                    If i = index + vCalibrationLines - 1 And (questionsRemaining Mod 2 <> 0) And loopPage = totalPages Then
                        .questionPreview.AppendText((IIf(col1ProblemIndex + 1 < 10, " ", "") & col1ProblemIndex + 1) & "." & Space(1) & pmMultiForm.wsQues(formNumber)(col1ProblemIndex) & IIf(fPreview.multChoice.Checked = True, vbLf & vbLf, vbLf))
                        If .multChoice.Checked = True Then
                            .questionPreview.AppendText(Space(5) & "[A] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(0) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[B] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(1) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[C] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(2) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[D] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(3) & vbLf)
                        End If
                    Else
                        ' Single-digit numbers get a leading space so the periods line up. Column
                        ' 1 is padded to 34 characters so column 2 starts in the same place. A longer
                        ' problem keeps one space before column 2.
                        .questionPreview.AppendText(IIf(col1ProblemIndex + 1 < 10, " ", "") & col1ProblemIndex + 1 & "." & Space(1) & pmMultiForm.wsQues(formNumber)(col1ProblemIndex) & Space(Math.Max(1, 34 - Len(pmMultiForm.wsQues(formNumber)(col1ProblemIndex)))) & IIf(col2ProblemIndex + 1 < 10, " ", "") & col2ProblemIndex + 1 & "." & Space(1) & pmMultiForm.wsQues(formNumber)(col2ProblemIndex) & IIf(.multChoice.Checked = True, vbLf & vbLf, vbLf))
                        If fPreview.multChoice.Checked = True Then
                            .questionPreview.AppendText(Space(5) & "[A] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(0) & Space(34 - Len(pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(0))) & "[A] " & pmMultiForm.wsAnswerPos(formNumber)(col2ProblemIndex)(0) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[B] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(1) & Space(34 - Len(pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(1))) & "[B] " & pmMultiForm.wsAnswerPos(formNumber)(col2ProblemIndex)(1) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[C] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(2) & Space(34 - Len(pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(2))) & "[C] " & pmMultiForm.wsAnswerPos(formNumber)(col2ProblemIndex)(2) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[D] " & pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(3) & Space(34 - Len(pmMultiForm.wsAnswerPos(formNumber)(col1ProblemIndex)(3))) & "[D] " & pmMultiForm.wsAnswerPos(formNumber)(col2ProblemIndex)(3) & vbLf)
                        End If
                    End If
                    ' Between rows a blank line is added and given the gap size as its font, which
                    ' sets its height.
                    If i < index + vCalibrationLines - 1 Then
                        .questionPreview.AppendText(vbLf)
                        .questionPreview.Select(.questionPreview.TextLength - 1, 1)
                        .questionPreview.SelectionFont = New Font(.questionPreview.Font.FontFamily, otherLines)
                    ' After the last row, unless saveOneOnly is enabled, the filler line is sized
                    ' 721 minus the points counted in leadSpace; in the example above that is 149.
                    ElseIf .saveOneOnly.Enabled = False Then
                        .questionPreview.AppendText(vbLf)
                        .questionPreview.Select(.questionPreview.TextLength - 1, 1)
                        .questionPreview.SelectionFont = New Font(.questionPreview.Font.FontFamily, 721 - leadSpace)
                    End If
                    ' Text appended after a spacing line keeps the box's own font, not the spacing size.
                    .questionPreview.Select(.questionPreview.TextLength, 0)
                    .questionPreview.SelectionFont = .questionPreview.Font
                    ' The separator goes only between rows, never after the last one.
                    If .separator.Checked = True And i < index + vCalibrationLines - 1 Then
                        .questionPreview.AppendText("_______________________________________________________________________" & vbLf)
                    End If
                    separatorCounter = separatorCounter + 1
                Next
                ' The loop leaves i one past the last row, so index moves on by twice the rows:
                ' from 0 with 5 rows it becomes 10.
                index = vCalibrationLines + i
                ' When saveOneOnly is enabled a form feed ends the page in place of the filler
                ' line.
                If .saveOneOnly.Enabled = True Then
                    .questionPreview.AppendText(vbFormFeed)
                End If
                If totalPages = 1 Then
                    .questionPreview.AppendText(IIf(.separator.Checked = True, vbLf & vbLf, vbLf))
                End If
                ' A dashed line marks each page end except the last when generateForms is
                ' disabled.
                If .generateForms.Enabled = False And loopPage < totalPages Then
                    .questionPreview.AppendText("------------------------------------------------------------------------" & vbLf)
                End If
            Next
            ' Moves the caret back to the start of the worksheet.
            .questionPreview.Select(0, 0)
            ' The key lists every question in order, the choice letter with multiple choice or the
            ' value otherwise, with the same padding for numbers under 10.
            For i = 0 To totalQuestions - 1
                If .multChoice.Checked Then
                    .answerPreview.Text += IIf(i + 1 < 10, " ", "") & i + 1 & ". " & pmMultiForm.wsLetter(formNumber)(i) & vbLf
                Else
                    .answerPreview.Text += IIf(i + 1 < 10, " ", "") & i + 1 & ". " & pmMultiForm.wsAns(formNumber)(i) & vbLf
                End If
            Next
        End With
    End Sub
End Module
