' Runs the worksheet settings window: check boxes and counters choose the kinds and numbers of
' problems, Generate builds a set of forms, and a side panel previews one form at a time at
' reduced size. Generation clears the hidden full-size boxes questionPreview and answerPreview,
' calls questionType, and then createView copies their RTF to the large-preview form and to the
' small views, shrinking fonts on the way. The page spinner rebuilds one form through
' createWorksheet with a zero-based index, and printing rebuilds it twice: once with answers
' appended for the printer, then again to restore the separate boxes. Several handlers re-enter
' themselves by changing the control they handle, and the Load handler attaches shared look
' handlers to check boxes before the user interacts.
Imports System.Drawing.Printing
Public Class fPreview

    Dim printClass As New library.printRTB

    ''' <summary>
    ''' FormClosing fires before the close is final, so these values are written to user settings on
    ''' every close attempt; Save must come after all the assignments so the stored file holds the
    ''' current choices.
    ''' </summary>
    Private Sub fPreview_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        My.Settings.keepAddChecked = addition.CheckState
        My.Settings.keepSubChecked = subtraction.CheckState
        My.Settings.keepPosChecked = positive.CheckState
        My.Settings.keepNegChecked = negative.CheckState
        My.Settings.keepChoice = openEnded.Checked
        My.Settings.keepHints = hints.CheckState
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Generate is disabled and preview enabled before anything else, and Generate is turned back
    ''' on only after questionType returns and totalPages has been copied to the label.
    ''' </summary>
    Private Sub generateForms_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles generateForms.Click

        generateForms.Enabled = False
        preview.Enabled = True

        ' One page per form, so 3 forms give pages 1 to 3; Val yields 0 for text that is not a
        ' number.
        pageNum.Maximum = Val(numForms.Text)
        ' The page number is reset so a previously viewed version index does not carry over into
        ' the new set. Its change rebuilds the old set, which is cleared next.
        pageNum.Value = 1
        questionPreview.Clear()
        answerPreview.Clear()
        cbQuestnum.Clear()
        cbQuestype.Clear()
        questList.Clear()

        clear.Enabled = True

        ' questionType runs with both preview boxes and all question lists empty.
        questionType()

        generateForms.Enabled = True
        totalPagez.Text = totalPages

        ' createView uses whatever questionPreview and answerPreview hold at this point.
        createView()

    End Sub

    ''' <summary>
    ''' Copies the unscaled RTF to the large-preview form, then into userViewQuestions and
    ''' userViewAnswers, where every character's font is resized one at a time. Size 12 becomes 7.5
    ''' in both views; any other size s becomes s*7/12 in the question view and s*7.5/12 in the
    ''' answer view, so 18 gives 10.5 or 11.25. The small views end visible with the caret at the
    ''' start.
    ''' </summary>
    Sub createView()
        userViewQuestions.Clear()
        userViewAnswers.Clear()

        My.Forms.fLargePreview.largePreviewQuestions.Clear()
        My.Forms.fLargePreview.largePreviewAnswers.Clear()

        ' Hidden during the per-character font changes and shown again at the end.
        userViewQuestions.Visible = False
        userViewAnswers.Visible = False

        My.Forms.fLargePreview.largePreviewQuestions.Rtf = questionPreview.Rtf
        My.Forms.fLargePreview.largePreviewAnswers.Rtf = answerPreview.Rtf

        ' Pass 0 rewrites the question view and pass 1 the answer view; every IIf below picks the
        ' box by pass number.
        For rtbNumber As Integer = 0 To 1
            If rtbNumber = 0 Then
                userViewQuestions.Rtf = questionPreview.Rtf
                userViewQuestions.SelectAll()
            Else
                userViewAnswers.Rtf = answerPreview.Rtf
                userViewAnswers.SelectAll()
            End If

            Dim textStart As Integer
            Dim textLength As Integer

            ' SelectAll above makes these the bounds of the whole text; an empty box gives length
            ' 0 and the inner loop does not run.
            textStart = IIf(rtbNumber = 0, userViewQuestions.SelectionStart, userViewAnswers.SelectionStart)
            textLength = IIf(rtbNumber = 0, userViewQuestions.SelectionLength, userViewAnswers.SelectionLength)

            ' Fonts are read per character because SelectionFont returns Nothing for a range that
            ' mixes fonts.
            For ps As Integer = 0 To textLength - 1

                If rtbNumber = 0 Then
                    userViewQuestions.SelectionStart = textStart + ps
                    userViewQuestions.SelectionLength = 1
                Else
                    userViewAnswers.SelectionStart = textStart + ps
                    userViewAnswers.SelectionLength = 1
                End If

                ' IIf evaluates both arms, so both boxes' SelectionFont is read, but only the one
                ' for this pass is kept.
                Dim fonts As Font = IIf(rtbNumber = 0, userViewQuestions.SelectionFont, userViewAnswers.SelectionFont)

                If fonts IsNot Nothing Then
                    ' 12-point text goes straight to 7.5 in either view.
                    If fonts.Size = 12.0 Then
                        If rtbNumber = 0 Then
                            userViewQuestions.SelectionFont = New Font(fonts.Name, 7.5, fonts.Style)
                        Else
                            userViewAnswers.SelectionFont = New Font(fonts.Name, 7.5, fonts.Style)
                        End If
                    Else
                        ' For example, 24-point text becomes 14 in the question view and 15 in the
                        ' answer view.
                        Dim newSize As Decimal = (fonts.Size * IIf(rtbNumber = 0, 7, 7.5)) / 12
                        If rtbNumber = 0 Then
                            userViewQuestions.SelectionFont = New Font(fonts.Name, newSize, fonts.Style)
                        Else
                            userViewAnswers.SelectionFont = New Font(fonts.Name, newSize, fonts.Style)
                        End If
                    End If
                End If
            Next
        Next

        ' Drops the one-character selection left by the loop and puts the caret at the start.
        userViewQuestions.Select(0, 0)
        userViewQuestions.Visible = True
        userViewAnswers.Visible = True
    End Sub

    Private Sub createHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles createHeader.Click
        My.Forms.fHeader.Show()
    End Sub

    ''' <summary>
    ''' Nothing is saved while the question box is empty; this button passes 2 to save, Save One
    ''' passes 1.
    ''' </summary>
    Private Sub saveAllButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveAllButton.Click
        If questionPreview.Text = "" Then
            Exit Sub
        Else
            save(2)
        End If
    End Sub

    Private Sub saveOneOnly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveOneOnly.Click
        If questionPreview.Text = "" Then
            Exit Sub
        Else
            save(1)
        End If
    End Sub

    ''' <summary>
    ''' The spinner is one-based and createWorksheet takes a zero-based index, so page 3 builds form
    ''' index 2. When totalQuestions is 0 or less, the hidden boxes stay empty and the views are not
    ''' rebuilt.
    ''' </summary>
    Private Sub pageNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pageNum.ValueChanged

        questionPreview.Clear()
        answerPreview.Clear()

        numForms.MaxDropDownItems = 3

        If totalQuestions > 0 Then
            createWorksheet(pageNum.Value - 1)
            createView()
        End If
    End Sub

    ''' <summary>
    ''' A multiple-choice page holds up to 14 problems, an open-ended one up to 30; lowering Maximum
    ''' below the current Value pulls Value down to it, which runs maxProblems_ValueChanged.
    ''' </summary>
    Private Sub multChoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles multChoice.CheckedChanged
        maxProblems.Maximum = IIf(multChoice.Checked = True, 14, 30)

        ' With more than one form, choosing multiple choice enables toggleAnswers and checks both
        ' toggle boxes.
        If Val(numForms.Text) > 1 And multChoice.Checked = True Then
            toggleAnswers.Enabled = True
            toggleAnswers.Checked = True
            toggleQuestions.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Answer toggling is cleared and locked whenever this box changes, in either direction.
    ''' </summary>
    Private Sub openEnded_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openEnded.CheckedChanged
        maxProblems.Value = IIf(openEnded.Checked = True, 30, 14)
        toggleAnswers.Checked = False
        toggleAnswers.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the current form, appends the answer text after the questions, sends that combined
    ''' RTF to the chosen printer, then rebuilds the form so the preview boxes hold questions and
    ''' answers separately again.
    ''' </summary>
    Private Sub printFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printFile.Click

        questionPreview.Clear()
        answerPreview.Clear()
        printFile.Enabled = False

        createWorksheet(pageNum.Value - 1)
        ' AppendText adds the answers as plain text, so their formatting is not copied into the
        ' printout.
        questionPreview.AppendText(answerPreview.Text)

        PrintDialog1.UseEXDialog = False

        ' A cancelled dialog prints nothing, but the rebuild below still runs.
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            Dim pdGo As New PrintDocument
            ' This local instance is used for the print job instead of the form-level printClass.
            Dim printClass As New library.printRTB

            pdGo.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' PrintDocument margins are in hundredths of an inch, so 50 is half an inch on each
            ' side.
            pdGo.DefaultPageSettings.Margins.Top = 50
            pdGo.DefaultPageSettings.Margins.Bottom = 50
            pdGo.DefaultPageSettings.Margins.Left = 50
            pdGo.DefaultPageSettings.Margins.Right = 50

            printClass.Font = questionPreview.Font
            printClass.Rtf = questionPreview.Rtf

            printClass.PrintRichTextContents(pdGo)
        End If

        ' The combined text is removed before the rebuild; Generate is held off until
        ' createWorksheet returns.
        questionPreview.Clear()
        answerPreview.Clear()
        printFile.Enabled = True
        generateForms.Enabled = False

        createWorksheet(pageNum.Value - 1)

        generateForms.Enabled = True
    End Sub

    ''' <summary>
    ''' Addition and subtraction cannot both be off: unchecking the last one checks it again, which
    ''' raises this handler once more with the condition now false.
    ''' </summary>
    Private Sub addition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addition.CheckedChanged
        If addition.Checked = False And subtraction.Checked = False Then
            addition.Checked = True
        End If
    End Sub

    Private Sub subtraction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles subtraction.CheckedChanged
        If addition.Checked = False And subtraction.Checked = False Then
            subtraction.Checked = True
        End If
    End Sub

    Private Sub numForms_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numForms.TextChanged
        printFile.Enabled = False
        saveOneOnly.Enabled = False
        saveAllButton.Enabled = False
        preview.Enabled = False
        ' A change in the number of forms invalidates anything already generated. Print, save and
        ' preview stay off until Generate is run again, which needs problems and a number of forms.
        generateForms.Enabled = IIf(Val(numQuest.Text) > 0 And Val(numForms.Text) > 0, True, False)
        clear.Enabled = False

        ' More than one multiple-choice form enables and checks both toggles; more than one
        ' open-ended form checks question toggling only and locks answer toggling; a single form
        ' leaves toggleQuestions as it is and turns answer toggling off.
        If Val(numForms.Text) > 1 And multChoice.Checked = True Then
            toggleQuestions.Enabled = True
            toggleQuestions.Checked = True
            toggleAnswers.Enabled = True
            toggleAnswers.Checked = True
        ElseIf Val(numForms.Text) > 1 And multChoice.Checked = False Then
            toggleQuestions.Checked = True
            toggleAnswers.Enabled = False
            toggleAnswers.Checked = False
        Else
            toggleAnswers.Enabled = False
            toggleAnswers.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as addition and subtraction: at least one of positive and negative stays checked.
    ''' </summary>
    Private Sub positive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles positive.CheckedChanged
        If positive.Checked = False And negative.Checked = False Then
            positive.Checked = True
        End If
    End Sub

    Private Sub negative_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles negative.CheckedChanged
        If positive.Checked = False And negative.Checked = False Then
            negative.Checked = True
        End If
    End Sub

    Private Sub fPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip1.SetToolTip(totalPagez, "Will update after the form is generated.")

        ' Starts the per-page cap at its maximum for the saved problem type, 14 or 30.
        maxProblems.Maximum = IIf(multChoice.Checked = True, 14, 30)
        maxProblems.Value = maxProblems.Maximum

        ' At start-up, a checked multChoice unchecks openEnded.
        If multChoice.Checked = True Then
            openEnded.Checked = False
        End If

        If verticalNumbering.Checked = True Then
            verticalNumbering.Text = "Uncheck for horizontal numbering"
        Else
            verticalNumbering.Text = "Check for vertical numbering"
        End If

        If hints.Checked = True Then
            hints.Text = "Turn on mouse tips"
        Else
            hints.Text = "Turn off mouse tips"
        End If

        Dim c1, c2 As Control

        ' Only check boxes that are direct children of a panel sitting directly on the form get
        ' the shared look handlers; check boxes at any other depth keep the default look.
        For Each c1 In Me.Controls
            If TypeOf c1 Is Panel Then
                For Each c2 In c1.Controls
                    If TypeOf c2 Is CheckBox Then
                        AddHandler DirectCast(c2, CheckBox).CheckedChanged, AddressOf CheckBox_CheckChanged
                        AddHandler DirectCast(c2, CheckBox).MouseEnter, AddressOf CheckBox_MouseEnter
                        AddHandler DirectCast(c2, CheckBox).MouseLeave, AddressOf CheckBox_MouseLeave
                        AddHandler DirectCast(c2, CheckBox).MouseUp, AddressOf CheckBox_MouseUp
                        AddHandler DirectCast(c2, CheckBox).MouseDown, AddressOf CheckBox_MouseDown
                        ' The starting background matches each box's current checked state, since
                        ' no CheckedChanged has fired yet.
                        c2.BackgroundImage = IIf(DirectCast(c2, CheckBox).Checked, My.Resources.grayButtonPress, Nothing)
                    End If
                Next
            End If
        Next

        Dim c3 As Control
        ' Only NumericUpDown controls placed directly on the form get the blank-text handler.
        For Each c3 In Me.Controls
            If TypeOf c3 Is NumericUpDown Then
                AddHandler DirectCast(c3, NumericUpDown).Validating, AddressOf NumericUpDown_Validating
            End If
        Next
    End Sub

    Private Sub verticalNumbering_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles verticalNumbering.CheckedChanged
        If verticalNumbering.Checked = True Then
            verticalNumbering.Text = "Uncheck for horizontal numbering"
        Else
            verticalNumbering.Text = "Check for vertical numbering"
        End If
    End Sub

    Private Sub twoTermsCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles twoTermsCount.ValueChanged
        numQuest.Text = twoTermsCount.Value + threeTermsCount.Value + fourTermsCount.Value + fiveTermsCount.Value

        ' Each count tops out at 50, and their sum is held at 99 or less. If a change makes the
        ' total 100 or more, that counter steps back by one, for example 50 + 50 becomes 49 + 50.
        ' The decrement re-enters this handler and recomputes numQuest, until the total is 99.
        If Val(numQuest.Text) >= 100 Then
            twoTermsCount.Value -= 1
        End If
    End Sub

    ''' <summary>
    ''' Same 99 cap as twoTermsCount, stepping this counter back instead.
    ''' </summary>
    Private Sub threeTermsCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles threeTermsCount.ValueChanged
        numQuest.Text = twoTermsCount.Value + threeTermsCount.Value + fourTermsCount.Value + fiveTermsCount.Value

        If Val(numQuest.Text) >= 100 Then
            threeTermsCount.Value -= 1
        End If
    End Sub

    Private Sub fourTermsCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fourTermsCount.ValueChanged
        numQuest.Text = twoTermsCount.Value + threeTermsCount.Value + fourTermsCount.Value + fiveTermsCount.Value

        If Val(numQuest.Text) >= 100 Then
            fourTermsCount.Value -= 1
        End If
    End Sub

    Private Sub fiveTermsCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fiveTermsCount.ValueChanged
        numQuest.Text = twoTermsCount.Value + threeTermsCount.Value + fourTermsCount.Value + fiveTermsCount.Value

        If Val(numQuest.Text) >= 100 Then
            fiveTermsCount.Value -= 1
        End If
    End Sub

    ''' <summary>
    ''' Checking a term length enables its counter at 1; unchecking zeroes and disables it, and that
    ''' value change runs the counter's handler, which updates numQuest.
    ''' </summary>
    Private Sub twoTerms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles twoTerms.CheckedChanged
        twoTermsCount.Enabled = IIf(twoTerms.Checked = True, True, False)
        twoTermsCount.Value = IIf(twoTerms.Checked = True, 1, 0)
    End Sub

    Private Sub threeTerms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles threeTerms.CheckedChanged
        threeTermsCount.Enabled = IIf(threeTerms.Checked = True, True, False)
        threeTermsCount.Value = IIf(threeTerms.Checked = True, 1, 0)
    End Sub

    Private Sub fourTerms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fourTerms.CheckedChanged
        fourTermsCount.Enabled = IIf(fourTerms.Checked = True, True, False)
        fourTermsCount.Value = IIf(fourTerms.Checked = True, 1, 0)
    End Sub

    Private Sub fiveTerms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fiveTerms.CheckedChanged
        fiveTermsCount.Enabled = IIf(fiveTerms.Checked = True, True, False)
        fiveTermsCount.Value = IIf(fiveTerms.Checked = True, 1, 0)
    End Sub

    Private Sub numQuest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numQuest.TextChanged
        ' Generate needs at least one problem and at least one form.
        generateForms.Enabled = IIf(Val(numQuest.Text) > 0 And Val(numForms.Text) > 0, True, False)

        ' Exactly 99 shows the cap notice; any other total resets the message.
        If Val(numQuest.Text) = 99 Then
            warnings.Text = "99 is the maximum amount of" & vbLf & "problems for a worksheet."
        Else
            warnings.Text = "No messages."
        End If

        If Val(numQuest.Text) > maxProblems.Value Then
            ' Pages needed for the questions. For example, 20 questions at 14 per page gives
            ' ceiling(20 / 14) = 2, and 28 gives 2.
            totalPagez.Text = Math.Ceiling(Val(numQuest.Text) / maxProblems.Value)
        ElseIf Val(numQuest.Text) > 0 And Val(numQuest.Text) <= maxProblems.Value Then
            totalPagez.Text = "1"
        Else
            totalPagez.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The warning appears only when neither toggle is on and there is more than one form;
    ''' otherwise the warnings label is emptied, which also replaces any message left by
    ''' numQuest_TextChanged.
    ''' </summary>
    Private Sub toggleQuestions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toggleQuestions.CheckedChanged
        If toggleQuestions.Checked = False And toggleAnswers.Checked = False And Val(numForms.Text) > 1 Then
            warnings.Text = "You need to toggle the question and/or answers" & vbLf & " or else your forms will be exactly the same."
        Else
            warnings.Text = ""
        End If
    End Sub

    Private Sub toggleAnswers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toggleAnswers.CheckedChanged
        If toggleQuestions.Checked = False And toggleAnswers.Checked = False And Val(numForms.Text) > 1 Then
            warnings.Text = "You need to toggle the question and/or answers" & vbLf & " or else your forms will be exactly the same."
        Else
            warnings.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Previous maxProblems value, used to tell whether the spinner moved up or down; it starts at
    ''' 0.
    ''' </summary>
    Dim lastNumber As Integer
    ''' <summary>
    ''' Keeps the per-page count even: an odd value is pushed one further in the direction it moved,
    ''' so 12 to 13 becomes 14 and 14 to 13 becomes 12, unless it sits at Maximum or Minimum. The
    ''' adjustment re-enters this handler with an even value, which records lastNumber before the
    ''' outer call does the same.
    ''' </summary>
    Private Sub maxProblems_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxProblems.ValueChanged

        If maxProblems.Value Mod 2 <> 0 Then
            If maxProblems.Value > lastNumber Then
                If maxProblems.Value <> maxProblems.Maximum Then
                    maxProblems.Value += 1
                End If
            Else
                If maxProblems.Value <> maxProblems.Minimum Then
                    maxProblems.Value -= 1
                End If
            End If
        End If

        lastNumber = maxProblems.Value

    End Sub

    ''' <summary>
    ''' Returns the window to its starting state: all preview text removed, check boxes in GroupBox2
    ''' unchecked, the first form count selected, maxNumber back to 10, and every output button off.
    ''' </summary>
    Private Sub clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clear.Click
        questionPreview.Clear()
        answerPreview.Clear()
        userViewQuestions.Clear()
        userViewAnswers.Clear()

        My.Forms.fLargePreview.largePreviewQuestions.Clear()
        My.Forms.fLargePreview.largePreviewAnswers.Clear()

        userViewAnswers.Visible = False
        userViewQuestions.Visible = False

        For Each check As Object In GroupBox2.Controls
            If TypeOf check Is CheckBox Then
                check.Checked = False
            End If
        Next

        ' When this changes the text, numForms_TextChanged runs and re-evaluates Generate and the
        ' toggles.
        numForms.SelectedIndex = 0
        maxNumber.Value = 10
        printFile.Enabled = False
        saveOneOnly.Enabled = False
        saveAllButton.Enabled = False
        preview.Enabled = False
        clear.Enabled = False
        largePreview.Visible = False
        numForms.Enabled = True

        ' The caption tells whether the preview panel is open; only then is the panel closed and
        ' the window narrowed.
        If preview.Text = "Back" Then
            Me.Width = 466
            panelPreview.Visible = False
            preview.Text = "Preview"
        End If
    End Sub

    ''' <summary>
    ''' A checked hints box means tooltips are off, so its caption offers to turn them back on.
    ''' </summary>
    Private Sub hints_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hints.CheckedChanged
        ToolTip1.Active = IIf(hints.Checked = False, True, False)
        hints.Text = IIf(hints.Checked = True, "Turn on mouse tips", "Turn off mouse tips")
    End Sub

    Private Sub ToolStripLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        ' The address is handed to the desktop's opener, as Mono cannot open an address by itself.
        System.Diagnostics.Process.Start("xdg-open", "http://www.ralnonix.example")
    End Sub

    ''' <summary>
    ''' Shared by the check boxes wired in Load; sender is used late-bound, and a checked box shows
    ''' the pressed image.
    ''' </summary>
    Private Sub CheckBox_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.checked = True Then
            sender.BackgroundImage = My.Resources.grayButtonPress
        Else
            sender.BackgroundImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The hover image is shown only on unchecked boxes, so a checked box keeps its pressed image.
    ''' </summary>
    Private Sub CheckBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.checked = False Then
            sender.BackgroundImage = My.Resources.grayButtonLinear
        End If
    End Sub

    ''' <summary>
    ''' Leaving clears the image only from unchecked boxes.
    ''' </summary>
    Private Sub CheckBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.checked = False Then
            sender.BackgroundImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The pressed image shows at once, whatever the checked state.
    ''' </summary>
    Private Sub CheckBox_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackgroundImage = My.Resources.grayButtonPress
    End Sub

    ''' <summary>
    ''' On release an unchecked box goes back to the hover image.
    ''' </summary>
    Private Sub CheckBox_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.checked = False Then
            sender.BackgroundImage = My.Resources.grayButtonLinear
        End If
    End Sub

    ''' <summary>
    ''' A counter whose text was emptied gets its current Value written back as text.
    ''' </summary>
    Private Sub NumericUpDown_Validating(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.text = "" Then
            sender.text = sender.value
        End If
    End Sub

    ''' <summary>
    ''' The button caption holds the panel state: Preview opens the panel, widens the window to 763
    ''' and turns on print and save; Back closes it, narrows the window to 485 and turns them off.
    ''' numForms is locked while the panel is open.
    ''' </summary>
    Private Sub preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles preview.Click

        If preview.Text = "Preview" Then
            preview.Text = "Back"
            panelPreview.Visible = True
            panelPreview.BringToFront()
            userViewQuestions.Visible = True
            userViewQuestions.Select(0, 0)
            userViewAnswers.Visible = True
            pageNum.Visible = True
            largePreview.Visible = True
            Label6.Visible = True
            numForms.Enabled = False
            Me.Width = 763
            printFile.Enabled = True
            saveOneOnly.Enabled = True
            ' Save All is offered only when more than one form exists.
            If Val(numForms.Text) > 1 Then
                saveAllButton.Enabled = True
            End If
            preview.ToolTipText = "Change parameters"
        Else
            preview.Text = "Preview"
            panelPreview.Visible = False
            panelPreview.SendToBack()
            userViewQuestions.Visible = False
            userViewAnswers.Visible = False
            largePreview.Visible = False
            pageNum.Visible = False
            Label6.Visible = False
            numForms.Enabled = True
            Me.Width = 485
            printFile.Enabled = False
            saveOneOnly.Enabled = False
            saveAllButton.Enabled = False
            preview.ToolTipText = "Preview worksheet"
        End If

    End Sub

    ''' <summary>
    ''' The large window receives the unscaled RTF from the hidden boxes, not the shrunken small
    ''' views.
    ''' </summary>
    Private Sub largePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles largePreview.Click
        My.Forms.fLargePreview.Show()

        My.Forms.fLargePreview.largePreviewQuestions.Rtf = questionPreview.Rtf
        My.Forms.fLargePreview.largePreviewAnswers.Rtf = answerPreview.Rtf

    End Sub
End Class
