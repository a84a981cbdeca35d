Imports System.Text.RegularExpressions
Imports WindowsApplication1.My.MyProject

''' <summary>
''' Starts each test on a new main window, as the program opens it, and reads the worksheet back.
''' </summary>
Public MustInherit Class programTest
    <SetUp>
    Public Sub startProgram()
        ' A new start of the program has generated nothing yet.
        WindowsApplication1.pmQuesType.totalQuestions = 0
        Forms.fLargePreview = Nothing
        Forms.fHeader = Nothing
        Forms.fPreview = Nothing
        ' Each test starts from the default settings. Mono resets only the settings it has loaded, and
        ' Save loads them all.
        WindowsApplication1.My.Settings.Save()
        WindowsApplication1.My.Settings.Reset()
        Forms.fPreview.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub closeProgram()
        Forms.fPreview.Close()
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog from a timer, as a user would: fill, when given, fills it in, then
    ''' its button with this text is clicked. Returns a list that then holds the dialog's title.
    ''' </summary>
    Protected Function answerNextDialog(ByVal buttonText As String, Optional ByVal fill As Action(Of Form) = Nothing) As List(Of String)
        Dim answered As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    Dim button = If(open.Modal, open.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = buttonText), Nothing)
                    If button IsNot Nothing Then
                        timer.Stop()
                        answered.Add(open.Text)
                        If fill IsNot Nothing Then fill(open)
                        button.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Return answered
    End Function

    ''' <summary>The problems of the shown worksheet, or of a worksheet's text, by their numbers.</summary>
    Protected Function problems(Optional ByVal text As String = Nothing) As Dictionary(Of Integer, String)
        Return byNumber(If(text, Forms.fPreview.questionPreview.Text), "(\d+)\. ([-+|()\d ]+?)(?=\s+\d+\. |\s*$)")
    End Function

    ''' <summary>The answer key of the shown worksheet, or of a key's text, by problem number.</summary>
    Protected Function answerKey(Optional ByVal text As String = Nothing) As Dictionary(Of Integer, String)
        Return byNumber(If(text, Forms.fPreview.answerPreview.Text), "^\s*(\d+)\. (\S+)$")
    End Function

    ''' <summary>Each match's second group by the number in its first; a number found twice fails.</summary>
    Private Shared Function byNumber(ByVal text As String, ByVal pattern As String) As Dictionary(Of Integer, String)
        Dim found As New Dictionary(Of Integer, String)
        For Each m As Match In Regex.Matches(text, pattern, RegexOptions.Multiline)
            found.Add(CInt(m.Groups(1).Value), m.Groups(2).Value)
        Next
        Return found
    End Function

    ''' <summary>The text of a PDF file, as pdftotext reads it with these options.</summary>
    Protected Shared Function pdfText(ByVal fileName As String, ByVal options As String) As String
        Dim reader = Process.Start(New ProcessStartInfo("pdftotext", options & " """ & fileName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = reader.StandardOutput.ReadToEnd()
        reader.WaitForExit()
        Return text
    End Function

    ''' <summary>The text of each page of a PDF file, as pdftotext reads it.</summary>
    Protected Shared Function pdfPages(ByVal fileName As String) As String()
        Return pdfText(fileName, "-layout").TrimEnd(ChrW(12)).Split(ChrW(12))
    End Function

    ''' <summary>The value of a problem such as "|-3| - (-4) + 5", worked left to right.</summary>
    Protected Shared Function valueOf(ByVal problem As String) As Integer
        Dim total As Integer = 0
        Dim sign As Integer = 1
        For Each token As String In problem.Split(" "c)
            If token = "+" Or token = "-" Then
                sign = IIf(token = "+", 1, -1)
            Else
                Dim number As Integer = CInt(token.Trim("|"c, "("c, ")"c))
                total += sign * IIf(token.StartsWith("|"), Math.Abs(number), number)
            End If
        Next
        Return total
    End Function
End Class
