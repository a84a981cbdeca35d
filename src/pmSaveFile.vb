''' <summary>
''' Writes worksheet pages to PDF. Type 1 saves the page shown, and any other type saves every page
''' from the last down to 1, each to its own numbered file. Each page is drawn again into the
''' preview with its answers appended before conversion, and the selected page is drawn again
''' afterwards.
''' </summary>
Module pmSaveFile
Dim wsName As String
Dim saveFile As New SaveFileDialog
Dim tempName As String
Dim pdfClass As New library.toPDF
Public Sub save(ByVal saveType As Integer)
    If fHeader.title.Text <> "" Then

        wsName = fHeader.title.Text

    End If
    saveFile.Filter = "Print Document File (*.pdf)|*.pdf|File (*)|*|All Files (*.*)|*.*"

    saveFile.InitialDirectory = Environ("userprofile") + "\Desktop"


    Dim p As Integer

    ' This is where the loop starts. With type 1 the start and end are both the current page, so
    ' the loop runs once.
    p = IIf(saveType = 1, fPreview.pageNum.Value, fPreview.pageNum.Maximum)


    If (saveFile.ShowDialog() = Windows.Forms.DialogResult.OK And saveFile.FileName <> "") Then
        If Not System.IO.File.Exists(saveFile.FileName + ".pdf") Then


            For b As Object = p To IIf(saveType = 1, fPreview.pageNum.Value, 1) Step -1
                fPreview.saveAllButton.Enabled = False
                fPreview.saveOneOnly.Enabled = False

                fPreview.Cursor = Cursors.WaitCursor

                fPreview.questionPreview.Clear()
                fPreview.answerPreview.Clear()
                pmCreateForm.createWorksheet(b - 1)
                ' Answers are appended after the questions so one PDF carries both.
                fPreview.questionPreview.AppendText(fPreview.answerPreview.Text)

                ' The extension, if any, is cut from the chosen name. Example: quiz.pdf becomes
                ' quiz, then quiz.pdf for one page or quiz 3.pdf for page 3.
                tempName = LTrim(System.IO.Path.ChangeExtension(saveFile.FileName, Nothing))

                If saveType = 1 Then

                    wsName = tempName + ".pdf"

                Else

                    wsName = tempName + " " & b & ".pdf"
                End If
                pdfClass.toPDF(fPreview.questionPreview, 0.5, 0.5, 0.5, 0.5, 8.5, 11, "", "", wsName)


                ' Saving all pages is offered only when more than one form exists.
                fPreview.saveAllButton.Enabled = IIf(Val(fPreview.numForms.Text) > 1, True, False)
                fPreview.saveOneOnly.Enabled = True


            Next
        End If
    End If
    ' Runs even if the dialog is cancelled, and puts the preview back on the selected page after
    ' the loop has drawn other pages.
    fPreview.questionPreview.Clear()
    fPreview.answerPreview.Clear()
    fPreview.generateForms.Enabled = False
    pmCreateForm.createWorksheet(fPreview.pageNum.Value - 1)
    fPreview.generateForms.Enabled = True


    fPreview.Cursor = Cursors.Default
    wsName = ""



End Sub
End Module
