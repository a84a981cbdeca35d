Imports WindowsApplication1.My.MyProject

''' <summary>One test for each job, run through the program's own controls.</summary>
<TestFixture>
Public Class jobsTests
    Inherits programTest

    <Test>
    Public Sub startOpensMainWindowWithSettings()
        ' Runs right after startProgram has reset the settings and opened a new window, so these
        ' are the values a first start shows: both operations and both signs checked, 10 as the
        ' largest number, and a background image on GroupBox2.
        With Forms.fPreview
            Assert.AreEqual("Adding and Subtracting Integers", .Text)
            Assert.IsTrue(.addition.Checked And .subtraction.Checked And .positive.Checked And .negative.Checked)
            Assert.AreEqual(10, .maxNumber.Value)
            Assert.IsNotNull(.GroupBox2.BackgroundImage)
        End With
    End Sub

    <Test>
    Public Sub problemMixCountsQuestionsAndPages()
        With Forms.fPreview
            ' A checked term box is expected to enable its count at 1, and an unchecked one to
            ' disable it and set it back to 0, so its problems leave the totals: 20 + 8 gives 28
            ' questions on 2 pages, then 8 alone fits on 1.
            .twoTerms.Checked = True
            Assert.IsTrue(.twoTermsCount.Enabled)
            Assert.AreEqual(1, .twoTermsCount.Value)
            .twoTermsCount.Value = 20
            .threeTerms.Checked = True
            .threeTermsCount.Value = 8
            Assert.AreEqual("28", .numQuest.Text)
            Assert.AreEqual("2", .totalPagez.Text)
            .twoTerms.Checked = False
            Assert.IsFalse(.twoTermsCount.Enabled)
            Assert.AreEqual(0, .twoTermsCount.Value)
            Assert.AreEqual("8", .numQuest.Text)
            Assert.AreEqual("1", .totalPagez.Text)
        End With
    End Sub

    <Test>
    Public Sub problemOptionsSetPageMaximumAndCaptions()
        With Forms.fPreview
            ' The per-page maximum is 14 until open-ended problems are chosen, which raise it to
            ' 30 and move the value up to that new cap.
            Assert.AreEqual(14, .maxProblems.Maximum)
            .openEnded.Checked = True
            Assert.AreEqual(30, .maxProblems.Maximum)
            Assert.AreEqual(30, .maxProblems.Value)
            ' The value moves in steps of two, so one press down from 30 gives 28, not 29.
            .maxProblems.DownButton()
            Assert.AreEqual(28, .maxProblems.Value)
            .verticalNumbering.Checked = True
            Assert.AreEqual("Uncheck for horizontal numbering", .verticalNumbering.Text)
            ' Index 1 asks for two forms; with more than one form and the questions not toggled,
            ' the warnings box is expected to start with its advice.
            .numForms.SelectedIndex = 1
            .toggleQuestions.Checked = False
            StringAssert.StartsWith("You need to toggle", .warnings.Text)
        End With
    End Sub

    <Test>
    Public Sub generateGivesTheChosenProblemsWithTheirAnswers()
        With Forms.fPreview
            .openEnded.Checked = True
            .twoTerms.Checked = True
            .twoTermsCount.Value = 3
            .threeTerms.Checked = True
            .threeTermsCount.Value = 2
            .generateForms.PerformClick()
        End With
        ' problems() and answerKey() read the shown preview boxes, so 3 two-term and 2 three-term
        ' problems give five entries in each, keyed by problem number.
        Dim shown = problems()
        Dim key = answerKey()
        Assert.AreEqual(5, shown.Count)
        Assert.AreEqual(5, key.Count)
        For Each number In shown.Keys
            ' valueOf works each problem left to right, so the key entry for "|-3| - (-4)" must
            ' read 7: the bars give 3, then 3 - (-4) is 7. The problem text is the failure
            ' message, naming the one that disagrees.
            Assert.AreEqual(valueOf(shown(number)).ToString(), key(number), shown(number))
        Next
        ' Terms are told apart by counting space-separated tokens: two terms and one sign make 3
        ' tokens, and three terms and two signs make 5.
        Assert.AreEqual(3, shown.Values.Where(Function(p) p.Split(" "c).Length = 3).Count())
        Assert.AreEqual(2, shown.Values.Where(Function(p) p.Split(" "c).Length = 5).Count())
    End Sub

    <Test>
    Public Sub severalFormsHoldTheSameProblemsInTheirOwnOrder()
        With Forms.fPreview
            .openEnded.Checked = True
            .fourTerms.Checked = True
            .fourTermsCount.Value = 12
            ' Index 2 asks for three forms, and toggleQuestions must already be on, which the
            ' later check for distinct orders relies on.
            .numForms.SelectedIndex = 2
            Assert.IsTrue(.toggleQuestions.Checked)
            .generateForms.PerformClick()
            Dim firstForm = problems()
            Dim orders As New List(Of String)
            For form As Integer = 1 To 3
                ' Setting pageNum scrolls the previews to that form, so problems() and answerKey()
                ' now read it; form 1 is read again and compared with itself, which still checks
                ' its key.
                .pageNum.Value = form
                Dim shown = problems()
                Dim key = answerKey()
                ' AreEquivalent ignores order: every form must hold the same twelve problems as
                ' the first, however they are arranged.
                CollectionAssert.AreEquivalent(firstForm.Values, shown.Values)
                For Each number In shown.Keys
                    Assert.AreEqual(valueOf(shown(number)).ToString(), key(number), shown(number))
                Next
                orders.Add(String.Join(",", shown.Values))
            Next
            ' Each form's problems, joined in shown order, must differ from every other form's, so
            ' no two of the three forms share an order.
            CollectionAssert.AllItemsAreUnique(orders)
        End With
    End Sub

    <Test>
    Public Sub previewShowsTheScrolledForm()
        With Forms.fPreview
            .twoTerms.Checked = True
            .twoTermsCount.Value = 10
            .numForms.SelectedIndex = 1
            .generateForms.PerformClick()
            ' The first click is expected to show the preview panel and turn the button's caption
            ' into Back; the second click, further down, hides the panel again.
            .preview.PerformClick()
            Assert.IsTrue(.panelPreview.Visible)
            Assert.AreEqual("Back", .preview.Text)
            Assert.IsTrue(.saveAllButton.Enabled)
            Dim firstForm As String = .userViewQuestions.Text
            .pageNum.Value = 2
            ' userViewQuestions follows pageNum to form 2, so after trimming it must match
            ' questionPreview and differ from the text it showed for form 1.
            Assert.AreEqual(.questionPreview.Text.Trim(), .userViewQuestions.Text.Trim())
            Assert.AreNotEqual(firstForm, .userViewQuestions.Text)
            .preview.PerformClick()
            Assert.IsFalse(.panelPreview.Visible)
        End With
    End Sub

    <Test>
    Public Sub largePreviewShowsTheCurrentForm()
        With Forms.fPreview
            .threeTerms.Checked = True
            .threeTermsCount.Value = 4
            .generateForms.PerformClick()
            .preview.PerformClick()
            ' The large preview is opened from the preview panel, and its two boxes must carry the
            ' same questions and key as the main window's previews.
            .largePreview.PerformClick()
            Assert.IsTrue(Forms.fLargePreview.Visible)
            Assert.AreEqual("Large Preview", Forms.fLargePreview.Text)
            Assert.AreEqual(.questionPreview.Text.Trim(), Forms.fLargePreview.largePreviewQuestions.Text.Trim())
            Assert.AreEqual(.answerPreview.Text.Trim(), Forms.fLargePreview.largePreviewAnswers.Text.Trim())
        End With
    End Sub
End Class

<TestFixture>
Public Class headerAndSettingsJobsTests
    Inherits programTest

    <Test>
    Public Sub headerPutsTitleInstructionsAndDateOnTheWorksheet()
        With Forms.fPreview
            .twoTerms.Checked = True
            .generateForms.PerformClick()
            .preview.PerformClick()
            ' The header dialog is opened on an already generated and previewed worksheet, so once
            ' OK is clicked the header must show in both question boxes.
            .createHeader.PerformClick()
        End With
        With Forms.fHeader
            Assert.IsTrue(.Visible)
            .title.Text = "Integer Review"
            ' The counts show characters left: the 14 characters of "Integer Review" leave 36 of
            ' the 50 a title may hold, and the 15 of "Show your work." leave 60 for the
            ' instructions.
            Assert.AreEqual("36", .titleCount.Text)
            .instructions.Text = "Show your work."
            Assert.AreEqual("60", .instructionCount.Text)
            .DandP.Checked = True
            .newStandard.Text = "7.NS.1"
            .addStandard.PerformClick()
            ' Selecting the added standard appends it to the title after a space; clear then
            ' empties the title and drops the selection.
            .stateStandards.SelectedIndex = 0
            Assert.AreEqual("Integer Review 7.NS.1", .title.Text)
            .clear.PerformClick()
            Assert.AreEqual("", .title.Text)
            Assert.AreEqual(-1, .stateStandards.SelectedIndex)
            .title.Text = "Integer Review"
            .ok.PerformClick()
            Assert.IsFalse(.Visible)
        End With
        Dim lines = Forms.fPreview.questionPreview.Lines
        StringAssert.StartsWith("Date:___/___/______    Period:___", lines(0))
        Assert.AreEqual("Integer Review", lines(2).Trim())
        Assert.AreEqual("Show your work.", lines(4))
        ' The header reaches the user's preview box too, not only questionPreview.
        StringAssert.Contains("Integer Review", Forms.fPreview.userViewQuestions.Text)
    End Sub

    <Test>
    Public Sub clearEmptiesPreviewsAndTermChoices()
        With Forms.fPreview
            .twoTerms.Checked = True
            .threeTerms.Checked = True
            .maxNumber.Value = 20
            .numForms.SelectedIndex = 2
            .generateForms.PerformClick()
            .preview.PerformClick()
            ' clear is expected to undo generating, previewing and the choices: both boxes empty,
            ' term boxes unchecked, one form, and the largest number back from 20 to its default
            ' of 10.
            .clear.PerformClick()
            Assert.AreEqual("", .questionPreview.Text)
            Assert.AreEqual("", .userViewQuestions.Text)
            Assert.IsFalse(.twoTerms.Checked Or .threeTerms.Checked)
            Assert.AreEqual("0", .numQuest.Text)
            Assert.AreEqual("1", .numForms.Text)
            Assert.AreEqual(10, .maxNumber.Value)
            Assert.AreEqual("Preview", .preview.Text)
            Assert.IsFalse(.panelPreview.Visible)
        End With
    End Sub

    <Test>
    Public Sub mouseTipsFollowHintsAndOptionBoxesShowTheirImages()
        With Forms.fPreview
            Assert.IsTrue(.ToolTip1.Active)
            .hints.Checked = True
            ' Checking hints turns the tool tips off, and the caption then offers the opposite
            ' action; unchecking restores both.
            Assert.IsFalse(.ToolTip1.Active)
            Assert.AreEqual("Turn on mouse tips", .hints.Text)
            .hints.Checked = False
            Assert.IsTrue(.ToolTip1.Active)
            Assert.AreEqual("Turn off mouse tips", .hints.Text)
            ' Images are compared by their corner pixel rather than as objects, so any bitmap made
            ' from the same resource matches.
            Dim pressed = WindowsApplication1.My.Resources.grayButtonPress.GetPixel(0, 0)
            Dim hover = WindowsApplication1.My.Resources.grayButtonLinear.GetPixel(0, 0)
            .separator.Checked = True
            Assert.AreEqual(pressed, DirectCast(.separator.BackgroundImage, Drawing.Bitmap).GetPixel(0, 0))
            .separator.Checked = False
            ' Unchecking removes the pressed image; only the pointer entering the box is then
            ' expected to bring the hover image, and OnMouseEnter, being protected, is reached by
            ' reflection.
            Assert.IsNull(.separator.BackgroundImage)
            ' The pointer moving onto the box.
            GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.separator, {EventArgs.Empty})
            Assert.AreEqual(hover, DirectCast(.separator.BackgroundImage, Drawing.Bitmap).GetPixel(0, 0))
        End With
    End Sub

    <Test>
    Public Sub choicesAndHeaderComeBackAtTheNextStart()
        With Forms.fPreview
            .openEnded.Checked = True
            .addition.Checked = False
            .hints.Checked = True
            .maxNumber.Value = 25
            ' A click on a box sets its CheckState, which the settings are bound to.
            .zeroOption.CheckState = CheckState.Checked
            .verticalNumbering.CheckState = CheckState.Checked
            .createHeader.PerformClick()
        End With
        With Forms.fHeader
            .title.Text = "Integer Review"
            .instructions.Text = "Show your work."
            .DandP.CheckState = CheckState.Checked
            .newStandard.Text = "7.NS.1"
            .addStandard.PerformClick()
            .ok.PerformClick()
        End With
        ' The choices above and the header's OK come before the restart; the asserts after it pass
        ' only if these choices were stored by then.
        Forms.fPreview.Close()
        ' The next start reads the saved settings into new windows.
        Forms.fHeader = Nothing
        ' Forms makes a new instance of a form whose field is Nothing, so the next Show builds
        ' fresh windows, and Reload has them read the stored settings rather than the ones still
        ' in memory.
        Forms.fPreview = Nothing
        WindowsApplication1.My.Settings.Reload()
        Forms.fPreview.Show()
        Application.DoEvents()
        With Forms.fPreview
            Assert.IsTrue(.openEnded.Checked)
            Assert.IsFalse(.multChoice.Checked)
            ' A maximum of 30 shows that the restored open-ended choice took effect, not only the
            ' box's check; ToolTip1 being off likewise follows the restored hints.
            Assert.AreEqual(30, .maxProblems.Maximum)
            Assert.IsFalse(.addition.Checked)
            Assert.IsTrue(.subtraction.Checked)
            Assert.IsTrue(.hints.Checked)
            Assert.IsFalse(.ToolTip1.Active)
            Assert.AreEqual(25, .maxNumber.Value)
            Assert.IsTrue(.zeroOption.Checked)
            Assert.IsTrue(.verticalNumbering.Checked)
            .createHeader.PerformClick()
        End With
        With Forms.fHeader
            Assert.AreEqual("Integer Review", .title.Text)
            Assert.AreEqual("Show your work.", .instructions.Text)
            Assert.IsTrue(.DandP.Checked)
            ' The standards list must come back holding exactly the one standard added before the
            ' restart.
            CollectionAssert.AreEqual({"7.NS.1"}, .stateStandards.Items)
        End With
    End Sub
End Class

<TestFixture>
Public Class saveAndPrintJobsTests
    Inherits programTest

    ''' <summary>
    ''' A fresh random folder for each test, so the file count in
    ''' saveOnlyWritesTheShownFormAndItsKey starts from zero; removeFolder deletes it with its
    ''' contents.
    ''' </summary>
    Private folder As String

    <SetUp>
    Public Sub generateTwoForms()
        ' NUnit runs the base class's SetUp first, so this works on the new window startProgram
        ' opened: eight three-term problems over two forms, previewed, with a title typed straight
        ' into fHeader's box.
        folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Forms.fHeader.title.Text = "Integer Review"
        With Forms.fPreview
            .openEnded.Checked = True
            .threeTerms.Checked = True
            .threeTermsCount.Value = 8
            .numForms.SelectedIndex = 1
            .generateForms.PerformClick()
            .preview.PerformClick()
        End With
    End Sub

    <TearDown>
    Public Sub removeFolder()
        IO.Directory.Delete(folder, True)
    End Sub

    Private Function saveAs(ByVal fileName As String) As Action(Of Form)
        ' The file name goes into the dialog's first combo box that can be typed into, the
        ' DropDown one, as a full path inside this test's folder.
        Return Sub(dialog) dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = IO.Path.Combine(folder, fileName)
    End Function

    ''' <summary>The PDF holds the shown form's title and problems, in order, then its answer key.</summary>
    Private Sub assertPdfHoldsShownForm(ByVal fileName As String)
        ' pdfPages splits on form feeds; every page but the last holds the questions, joined so
        ' that one problems() pass reads them all, and the last page holds the key.
        Dim pages = pdfPages(IO.Path.Combine(folder, fileName))
        Dim questions = String.Join(vbLf, pages.Take(pages.Length - 1))
        StringAssert.Contains("Integer Review", questions)
        ' CollectionAssert.AreEqual compares the dictionaries' pairs in order, so the PDF must
        ' list the same problems in the same numbered order as the shown form.
        CollectionAssert.AreEqual(problems(), problems(questions))
        CollectionAssert.AreEqual(answerKey(), answerKey(pages.Last()))
    End Sub

    <Test>
    Public Sub saveOnlyWritesTheShownFormAndItsKey()
        ' Form 2 is shown first, so a file that held form 1 would fail the check below.
        Forms.fPreview.pageNum.Value = 2
        Dim dialog = answerNextDialog("Save", saveAs("quiz.pdf"))
        Forms.fPreview.saveOneOnly.PerformClick()
        ' Exactly one dialog, the one titled Save As, must have been answered, and exactly one
        ' file written.
        Assert.AreEqual({"Save As"}, dialog)
        assertPdfHoldsShownForm("quiz.pdf")
        Assert.AreEqual(1, IO.Directory.GetFiles(folder).Length)
    End Sub

    <Test>
    Public Sub saveAllWritesOneFileAForm()
        ' One name given once is expected to give one file per form, numbered after a space: "quiz
        ' 1.pdf" and "quiz 2.pdf".
        answerNextDialog("Save", saveAs("quiz.pdf"))
        Forms.fPreview.saveAllButton.PerformClick()
        Assert.IsTrue(Forms.fPreview.saveAllButton.Enabled)
        For form As Integer = 1 To 2
            Forms.fPreview.pageNum.Value = form
            assertPdfHoldsShownForm("quiz " & form & ".pdf")
        Next
    End Sub
End Class

<TestFixture>
Public Class printJobTests
    Inherits programTest

    ''' <summary>The folder that cups-pdf writes its PDF files to, as its settings name it.</summary>
    Private Shared Function printedFolder() As String
        ' The printer's output folder comes from its Out line, with ${HOME} replaced by the HOME
        ' variable.
        Dim out = IO.File.ReadAllLines("/etc/cups/cups-pdf.conf").First(Function(line) line.StartsWith("Out "))
        Return out.Substring(4).Trim().Replace("${HOME}", Environment.GetEnvironmentVariable("HOME"))
    End Function

    Private Shared Function printedFiles() As String()
        ' Before anything has been printed the folder may not exist yet, which counts as no files.
        Return If(IO.Directory.Exists(printedFolder()), IO.Directory.GetFiles(printedFolder(), "*.pdf"), {})
    End Function

    <SetUp>
    Public Sub generateAndPreview()
        With Forms.fPreview
            .openEnded.Checked = True
            .twoTerms.Checked = True
            .twoTermsCount.Value = 8
            .generateForms.PerformClick()
            .preview.PerformClick()
        End With
    End Sub

    <Test>
    Public Sub printWritesTheShownFormAndItsKey()
        ' Files already there are set aside, so only a file from this print can pass.
        Dim before = printedFiles()
        Dim dialog = answerNextDialog("OK")
        Forms.fPreview.printFile.PerformClick()
        Assert.AreEqual({"Print"}, dialog)
        Dim printed As String = Nothing
        Dim waited = Stopwatch.StartNew()
        ' Polls every half second for up to 60 seconds; a new file counts only once pdftotext
        ' finds more than one page in it, the form and then its key.
        Do While printed Is Nothing And waited.Elapsed.TotalSeconds < 60
            Threading.Thread.Sleep(500)
            printed = printedFiles().Except(before).FirstOrDefault(Function(f) pdfPages(f).Length > 1)
        Loop
        Assert.IsNotNull(printed, "no PDF from the printer")
        Dim pages = pdfPages(printed)
        ' The whole width of the worksheet is on the page.
        StringAssert.Contains("Name:______________________", pages.First())
        CollectionAssert.AreEqual(problems(), problems(pages.First()))
        CollectionAssert.AreEqual(answerKey(), answerKey(pages.Last()))
        ' Every page is drawn at one size: the key's "1." is as tall as the first page's.
        Dim heights = Text.RegularExpressions.Regex.Matches(pdfText(printed, "-bbox"), "yMin=""([\d.]+)"" xMax=""[\d.]+"" yMax=""([\d.]+)"">1\.</word>").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) Val(m.Groups(2).Value) - Val(m.Groups(1).Value)).ToList()
        ' Exactly two words must read "1.": problem 1 on the first page and its entry in the key
        ' on the last, and their heights must agree within 0.1.
        Assert.AreEqual(2, heights.Count)
        Assert.AreEqual(heights.First(), heights.Last(), 0.1)
    End Sub

    <Test>
    Public Sub cancelledPrintPrintsNothingAndRebuildsThePreview()
        Dim before = printedFiles()
        Dim shown = problems()
        ' Cancel closes the print dialog; three seconds later the printer's folder must hold the
        ' same files as before.
        answerNextDialog("Cancel")
        Forms.fPreview.printFile.PerformClick()
        Threading.Thread.Sleep(3000)
        CollectionAssert.AreEquivalent(before, printedFiles())
        ' Rebuilt without the answer key that was appended for printing.
        CollectionAssert.AreEqual(shown, problems())
        ' printFile must be enabled again after the cancelled print.
        Assert.IsTrue(Forms.fPreview.printFile.Enabled)
    End Sub
End Class

<TestFixture>
Public Class websiteLinkJobTests
    Inherits programTest

    <Test>
    Public Sub linkHandsItsAddressToTheDesktopsOpener()
        ' A recording xdg-open comes first on the PATH, so no browser is started.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' The script writes its arguments into opened.txt, whose appearance the wait below looks
        ' for.
        Dim opened = IO.Path.Combine(folder, "opened.txt")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & opened & """" & vbLf)
        ' chmod makes the script executable, and the folder goes in front of PATH so this xdg-open
        ' is found before any other.
        Process.Start(New ProcessStartInfo("chmod", "+x """ & IO.Path.Combine(folder, "xdg-open") & """") With {.UseShellExecute = False}).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Try
            Forms.fPreview.ToolStripLabel1.PerformClick()
            Dim waited = Stopwatch.StartNew()
            ' Waits up to ten seconds for the script to run; Finally restores PATH and removes the
            ' folder even when the wait or the assert fails.
            Do Until IO.File.Exists(opened) Or waited.Elapsed.TotalSeconds > 10
                Threading.Thread.Sleep(100)
            Loop
            Assert.AreEqual("http://www.ralnonix.example", IO.File.ReadAllText(opened).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
