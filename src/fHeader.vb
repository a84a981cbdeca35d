''' <summary>
''' Edits a worksheet header: a title, instruction text, a checkbox and a list of standards held in
''' a combo box and kept in application settings. Load fills the combo box from the saved
''' collection. Adding, removing and selecting standards change the list, and a selection builds the
''' title by appending the chosen standard. OK rebuilds the fPreview view when it has question text,
''' hides the form and saves everything. Closing saves all but the checkbox, and each save clears
''' and refills the settings collection so it matches the box.
''' </summary>
Public Class fHeader
    Public wsHeaderName As String
    Public wsHeaderTitle As String
    ''' <summary>
    ''' Holds the title as it was before the selected standard is appended.
    ''' </summary>
    Public dummyTitle As String
    Public currentLine As String
    Public currentData As String
    ''' <summary>
    ''' Nonzero when old title plus standard reaches the title's MaxLength, which picks the
    ''' truncating branch below.
    ''' </summary>
    Public overlength As Integer

   
    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        newStandard.Text = "Type here to add."
        ' The title is cleared before deselecting, so the SelectedIndexChanged handler this fires
        ' takes its empty-title branch instead of appending.
        title.Text = ""
        stateStandards.SelectedIndex = -1
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        If fPreview.userViewQuestions.TextLength > 0 Then
            fPreview.questionPreview.Clear()
            fPreview.answerPreview.Clear()
            ' Passes the page number minus one.
            createWorksheet(fPreview.pageNum.Value - 1)
            fPreview.createView()
        End If
        ' Hiding does not raise FormClosed, so settings are saved here explicitly.
        Me.Hide()
        My.Settings.keepText = instructions.Text
        My.Settings.keepTitle = title.Text
        My.Settings.keepDandP = DandP.CheckState
        My.Settings.comboBoxCollection.Clear()
        Dim item As String
        For Each item In stateStandards.Items
            My.Settings.comboBoxCollection.Add(item)
        Next
        My.Settings.Save()
    End Sub

    Private Sub stateStandards_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stateStandards.SelectedIndexChanged
        ' The first selection becomes the whole title; later ones are appended after a space.
        If title.Text = "" Then
            title.Text = stateStandards.SelectedItem
        Else
            dummyTitle = title.Text
            title.Text = ""
            ' Setting Text from code is not limited by MaxLength, so a joined title that would pass 50
            ' characters, its joining space counted, keeps only as much of the old title as leaves
            ' room for the standard.
            overlength = IIf(Len(dummyTitle) + Len(stateStandards.Text) >= title.MaxLength, title.MaxLength - Len(dummyTitle) + Len(stateStandards.Text), 0)
            If overlength > 0 Then
                ' If MaxLength were 50, a 10-character standard keeps the first 39 characters of
                ' the old title, so 39 + 1 + 10 gives exactly 50.
                title.Text = dummyTitle.Substring(0, title.MaxLength - Len(stateStandards.Text) - 1) + " " + stateStandards.Text
            Else : title.Text = dummyTitle + " " & stateStandards.SelectedItem
            End If
        End If

    End Sub

    Private Sub fHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim item As String
        ' Reads back the list written by ok_Click or fHeader_FormClosed.
        For Each item In My.Settings.comboBoxCollection
            stateStandards.Items.Add(item)
        Next
    End Sub

    Private Sub fHeader_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Unlike ok_Click, this does not store the DandP state.
        My.Settings.keepText = instructions.Text
        My.Settings.keepTitle = title.Text
        My.Settings.comboBoxCollection.Clear()
        Dim item As String
        For Each item In stateStandards.Items
            My.Settings.comboBoxCollection.Add(item)
        Next
        My.Settings.Save()
    End Sub

    Private Sub addStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addStandard.Click
        ' The placeholder counts as empty input.
        If newStandard.Text = "" Or newStandard.Text = "Type here to add." Then
            MsgBox("You need to enter a standard.")
            newStandard.Focus()
        Else
            stateStandards.Items.Add(newStandard.Text)
            stateStandards.Refresh()
            newStandard.Text = "Type here to add."
        End If
    End Sub

    Private Sub newStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newStandard.Click
        ' Clicking removes the placeholder, and any typed text too.
        newStandard.Clear()
    End Sub

    Private Sub RemoveStandardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveStandardToolStripMenuItem.Click
        ' The last entry cannot be removed, so at least one stays in the box.
        If stateStandards.Items.Count > 1 Then
            If stateStandards.SelectedIndex >= 0 AndAlso MsgBox("Are you sure you want to delete this standard?", vbYesNo) = MsgBoxResult.Yes Then
                stateStandards.Items.RemoveAt(stateStandards.SelectedIndex)
                stateStandards.Refresh()
                ' The title may contain the removed standard, so it is cleared.
                title.Text = ""
            End If
        Else : MsgBox("You must have one standard/title in the box.")
        End If
    End Sub

    Private Sub instructions_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles instructions.TextChanged
        ' With 20 characters typed this shows 55.
        instructionCount.Text = instructions.MaxLength - Len(instructions.Text)
    End Sub

    Private Sub title_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles title.TextChanged
        titleCount.Text = title.MaxLength - Len(title.Text)
    End Sub

   
End Class
