<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLargePreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fLargePreview))
        Me.largePreviewQuestions = New System.Windows.Forms.RichTextBox()
        Me.largePreviewAnswers = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'largePreviewQuestions
        '
        Me.largePreviewQuestions.Location = New System.Drawing.Point(9, 5)
        Me.largePreviewQuestions.Name = "largePreviewQuestions"
        Me.largePreviewQuestions.ReadOnly = True
        Me.largePreviewQuestions.Size = New System.Drawing.Size(763, 515)
        Me.largePreviewQuestions.TabIndex = 0
        Me.largePreviewQuestions.Text = ""
        '
        'largePreviewAnswers
        '
        Me.largePreviewAnswers.Location = New System.Drawing.Point(778, 5)
        Me.largePreviewAnswers.Name = "largePreviewAnswers"
        Me.largePreviewAnswers.ReadOnly = True
        Me.largePreviewAnswers.Size = New System.Drawing.Size(155, 515)
        Me.largePreviewAnswers.TabIndex = 1
        Me.largePreviewAnswers.Text = ""
        '
        'fLargePreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.toolStripColor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(942, 523)
        Me.Controls.Add(Me.largePreviewAnswers)
        Me.Controls.Add(Me.largePreviewQuestions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fLargePreview"
        Me.Text = "Large Preview"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents largePreviewQuestions As System.Windows.Forms.RichTextBox
    Friend WithEvents largePreviewAnswers As System.Windows.Forms.RichTextBox
End Class
