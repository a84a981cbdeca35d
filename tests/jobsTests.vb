Imports WindowsApplication1.My.MyProject

<TestFixture>
Public Class jobsTests
    Inherits programTest

    <Test>
    Public Sub startOpensMainWindowWithSettings()
        With Forms.fPreview
            Assert.AreEqual("Adding and Subtracting Integers", .Text)
            Assert.IsTrue(.addition.Checked And .subtraction.Checked And .positive.Checked And .negative.Checked)
            Assert.AreEqual(10, .maxNumber.Value)
            Assert.IsNotNull(.GroupBox2.BackgroundImage)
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
        Dim shown = problems()
        Dim key = answerKey()
        Assert.AreEqual(5, shown.Count)
        Assert.AreEqual(5, key.Count)
        For Each number In shown.Keys
            Assert.AreEqual(valueOf(shown(number)).ToString(), key(number), shown(number))
        Next
        Assert.AreEqual(3, shown.Values.Where(Function(p) p.Split(" "c).Length = 3).Count())
        Assert.AreEqual(2, shown.Values.Where(Function(p) p.Split(" "c).Length = 5).Count())
    End Sub
End Class
