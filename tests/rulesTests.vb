Imports System.Text.RegularExpressions
Imports WindowsApplication1.My.MyProject

''' <summary>The rules that the jobs rest on, where a fault would show.</summary>
<TestFixture>
Public Class rulesTests
    Inherits programTest

    <Test>
    Public Sub lastSignAndOperationStayChecked()
        With Forms.fPreview
            ' Unchecking both signs is expected to leave the one unchecked last still checked, and
            ' the same for the operations, so a sign and an operation stay chosen.
            .positive.Checked = False
            .negative.Checked = False
            Assert.IsTrue(.negative.Checked)
            .addition.Checked = False
            .subtraction.Checked = False
            Assert.IsTrue(.subtraction.Checked)
        End With
    End Sub

    <Test>
    Public Sub totalQuestionsHeldAt99()
        With Forms.fPreview
            .twoTerms.Checked = True
            .twoTermsCount.Value = 50
            .threeTerms.Checked = True
            .threeTermsCount.Value = 49
            ' 50 + 49 makes 99, the cap; one more three-term problem would make 100, so the press
            ' up is refused, the count stays 49 and a warning names the maximum.
            Assert.AreEqual("99", .numQuest.Text)
            .threeTermsCount.UpButton()
            Assert.AreEqual(49, .threeTermsCount.Value)
            Assert.AreEqual("99", .numQuest.Text)
            StringAssert.StartsWith("99 is the maximum", .warnings.Text)
        End With
    End Sub

    <Test>
    Public Sub perPageMaximumStaysEvenWithinItsCap()
        With Forms.fPreview
            .maxProblems.Value = 8
            ' The value is kept even: a press up from 8 gives 10, a typed 13 is raised to 14, and
            ' 14 is the cap while multiple choice is chosen.
            .maxProblems.UpButton()
            Assert.AreEqual(10, .maxProblems.Value)
            .maxProblems.Value = 13
            Assert.AreEqual(14, .maxProblems.Value)
            .maxProblems.UpButton()
            Assert.AreEqual(14, .maxProblems.Value)
            ' Open-ended and then multiple choice bring the cap back from 30 to 14, and the value
            ' with it.
            .openEnded.Checked = True
            .multChoice.Checked = True
            Assert.AreEqual(14, .maxProblems.Value)
        End With
    End Sub

    <Test>
    Public Sub multipleChoicePutsTheAnswerUnderItsLetter()
        With Forms.fPreview
            .twoTerms.Checked = True
            .twoTermsCount.Value = 10
            .fiveTerms.Checked = True
            .fiveTermsCount.Value = 10
            .numForms.SelectedIndex = 1
            Assert.IsTrue(.toggleAnswers.Checked)
            .generateForms.PerformClick()
            .pageNum.Value = 2
            ' Form 2 is read after two forms were generated with answers toggled, so its key must
            ' follow that form's own option order.
            Dim rows = .questionPreview.Lines
            Dim shown = problems()
            Dim key = answerKey()
            Assert.AreEqual(20, shown.Count)
            ' The options of a row sit on the four lines after its blank line, column 1 first.
            For r As Integer = 0 To rows.Length - 1
                For Each m As Match In Regex.Matches(rows(r), "(\d+)\. ")
                    ' A number starting before the 20th character is in the left column, any other
                    ' in the right; that column's match picks the option on each of the four
                    ' lines.
                    Dim column = IIf(m.Index < 20, 0, 1)
                    Dim options = Enumerable.Range(0, 4).Select(Function(k) Regex.Matches(rows(r + 2 + k), "\[[A-D]\] (-?\d+)")(column).Groups(1).Value).ToList()
                    Dim number = CInt(m.Groups(1).Value)
                    CollectionAssert.AllItemsAreUnique(options)
                    ' The key's letter indexes the options, so a key of C picks the third option
                    ' line's value, which must equal the problem's value; the four options must
                    ' also differ.
                    Assert.AreEqual(valueOf(shown(number)).ToString(), options("ABCD".IndexOf(key(number))), shown(number))
                Next
            Next
        End With
    End Sub

    <Test>
    Public Sub negativeAndAbsoluteValueTermsGiveTheirAnswers()
        With Forms.fPreview
            .openEnded.Checked = True
            ' With positive unchecked and absolute value on, every term must be a negative number,
            ' bare, in parentheses or between bars, from -50 to -1 for a largest number of 50.
            .positive.Checked = False
            .absoluteValue.Checked = True
            .maxNumber.Value = 50
            .fiveTerms.Checked = True
            .fiveTermsCount.Value = 30
            .generateForms.PerformClick()
        End With
        Dim shown = problems()
        Dim key = answerKey()
        Assert.AreEqual(30, shown.Count)
        For Each number In shown.Keys
            Assert.AreEqual(valueOf(shown(number)).ToString(), key(number), shown(number))
            ' The pattern takes runs of digits, minus signs, bars and parentheses; a lone "-" is
            ' the subtraction sign and "+" is never matched, so "-7 - (-12) + |-3|" gives the
            ' terms -7, (-12) and |-3|.
            For Each term In Regex.Matches(shown(number), "[-(|\d)]+").Cast(Of Match)().Select(Function(t) t.Value).Where(Function(t) t <> "-")
                StringAssert.IsMatch("^(-\d+|\(-\d+\)|\|-\d+\|)$", term)
                Assert.That(CInt(term.Trim("|"c, "("c, ")"c)), NUnit.Framework.Is.InRange(-50, -1))
            Next
        Next
    End Sub

    <Test>
    Public Sub generatingAgainAfterScrollingReplacesThePreview()
        With Forms.fPreview
            .openEnded.Checked = True
            .twoTerms.Checked = True
            .twoTermsCount.Value = 6
            .numForms.SelectedIndex = 1
            .generateForms.PerformClick()
            .pageNum.Value = 2
            .generateForms.PerformClick()
            Assert.AreEqual(1, .pageNum.Value)
            Assert.AreEqual(6, problems().Count)
            Assert.AreEqual(6, answerKey().Count)
        End With
    End Sub

    <Test>
    Public Sub typedNumberOfFormsGivesThatManyForms()
        With Forms.fPreview
            .twoTerms.Checked = True
            ' Typing into the box, as the keyboard does, sets its text without picking an item.
            Dim typed As Control = GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(.numForms.ComboBox)
            ' The typed 3 must still give three forms, both as pageNum's maximum and in
            ' pmMultiForm.numberOfForms.
            typed.Text = "3"
            .generateForms.PerformClick()
            Assert.AreEqual(3, .pageNum.Maximum)
            Assert.AreEqual(3, WindowsApplication1.pmMultiForm.numberOfForms)
            ' An emptied box gives no number of forms, so Generate stays off, whatever the counts.
            typed.Text = ""
            Assert.IsFalse(.generateForms.Enabled)
            ' A count changing afterwards must not turn Generate back on.
            .twoTermsCount.Value = 2
            Assert.IsFalse(.generateForms.Enabled)
        End With
    End Sub
End Class

<TestFixture>
Public Class headerRulesTests
    Inherits programTest

    <SetUp>
    Public Sub openHeader()
        ' Each test here starts with the header dialog opened from the main window.
        Forms.fPreview.createHeader.PerformClick()
    End Sub

    <Test>
    Public Sub emptyStandardIsRefused()
        With Forms.fHeader
            .newStandard.Text = ""
            ' Exactly one message is expected for the empty standard, answered with OK, and
            ' nothing is added to the list.
            Dim dialog = answerNextDialog("OK")
            .addStandard.PerformClick()
            Assert.AreEqual(1, dialog.Count)
            Assert.AreEqual(0, .stateStandards.Items.Count)
        End With
    End Sub

    <Test>
    Public Sub standardIsRemovedOnConfirmationButTheLastIsKept()
        With Forms.fHeader
            For Each standard In {"7.NS.1", "7.NS.2"}
                .newStandard.Text = standard
                .addStandard.PerformClick()
            Next
            .stateStandards.SelectedIndex = 0
            ' Removing the selected standard asks first; Yes removes 7.NS.1, leaves 7.NS.2 and
            ' keeps the title empty.
            Dim dialog = answerNextDialog("Yes")
            .RemoveStandardToolStripMenuItem.PerformClick()
            Assert.AreEqual(1, dialog.Count)
            CollectionAssert.AreEqual({"7.NS.2"}, .stateStandards.Items)
            Assert.AreEqual("", .title.Text)
            .stateStandards.SelectedIndex = 0
            ' With one standard left, the removal only shows a message answered with OK, and
            ' 7.NS.2 is kept.
            dialog = answerNextDialog("OK")
            .RemoveStandardToolStripMenuItem.PerformClick()
            Assert.AreEqual(1, dialog.Count)
            CollectionAssert.AreEqual({"7.NS.2"}, .stateStandards.Items)
        End With
    End Sub

    <Test>
    Public Sub joinedTitleKeepsWithin50Characters()
        With Forms.fHeader
            .newStandard.Text = "Standard 7.NS.1"
            .addStandard.PerformClick()
            .title.Text = "Adding and subtracting integers, week of the exam"
            .stateStandards.SelectedIndex = 0
            ' The 49-character title is cut to its first 34 characters, so 34, a space and the 15
            ' of "Standard 7.NS.1" make exactly 50.
            Assert.AreEqual("Adding and subtracting integers, w Standard 7.NS.1", .title.Text)
            ' The joining space counts: 35 and 15 characters would make 51.
            .stateStandards.SelectedIndex = -1
            ' The selection is cleared first so that picking index 0 again is a new selection.
            .title.Text = "Adding and subtracting integer quiz"
            .stateStandards.SelectedIndex = 0
            Assert.AreEqual("Adding and subtracting integer qui Standard 7.NS.1", .title.Text)
        End With
    End Sub
End Class
