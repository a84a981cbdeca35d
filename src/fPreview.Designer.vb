<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fPreview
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fPreview))
        Me.absoluteValue = New System.Windows.Forms.CheckBox
        Me.openEnded = New System.Windows.Forms.RadioButton
        Me.multChoice = New System.Windows.Forms.RadioButton
        Me.twoTermsCount = New System.Windows.Forms.NumericUpDown
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.printFile = New System.Windows.Forms.ToolStripButton
        Me.saveAllButton = New System.Windows.Forms.ToolStripButton
        Me.saveOneOnly = New System.Windows.Forms.ToolStripButton
        Me.preview = New System.Windows.Forms.ToolStripButton
        Me.generateForms = New System.Windows.Forms.ToolStripButton
        Me.createHeader = New System.Windows.Forms.ToolStripButton
        Me.numForms = New System.Windows.Forms.ToolStripComboBox
        Me.clear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.answerPreview = New System.Windows.Forms.RichTextBox
        Me.questionPreview = New System.Windows.Forms.RichTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.toggleQuestions = New System.Windows.Forms.CheckBox
        Me.toggleAnswers = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.totalPagez = New System.Windows.Forms.TextBox
        Me.fiveTerms = New System.Windows.Forms.CheckBox
        Me.fourTerms = New System.Windows.Forms.CheckBox
        Me.threeTerms = New System.Windows.Forms.CheckBox
        Me.twoTerms = New System.Windows.Forms.CheckBox
        Me.numQuest = New System.Windows.Forms.TextBox
        Me.largePreview = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.threeTermsCount = New System.Windows.Forms.NumericUpDown
        Me.fourTermsCount = New System.Windows.Forms.NumericUpDown
        Me.fiveTermsCount = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.separator = New System.Windows.Forms.CheckBox
        Me.pageNum = New System.Windows.Forms.NumericUpDown
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.maxProblems = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.warnings = New System.Windows.Forms.Label
        Me.hints = New System.Windows.Forms.CheckBox
        Me.verticalNumbering = New System.Windows.Forms.CheckBox
        Me.positive = New System.Windows.Forms.CheckBox
        Me.negative = New System.Windows.Forms.CheckBox
        Me.addition = New System.Windows.Forms.CheckBox
        Me.subtraction = New System.Windows.Forms.CheckBox
        Me.zeroOption = New System.Windows.Forms.CheckBox
        Me.maxNumber = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.panelPreview = New System.Windows.Forms.Panel
        Me.userViewQuestions = New System.Windows.Forms.RichTextBox
        Me.userViewAnswers = New System.Windows.Forms.RichTextBox
        CType(Me.twoTermsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.threeTermsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fourTermsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fiveTermsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxProblems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panelPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'absoluteValue
        '
        Me.absoluteValue.AutoSize = True
        Me.absoluteValue.BackColor = System.Drawing.Color.Transparent
        Me.absoluteValue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.absoluteValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.absoluteValue.Location = New System.Drawing.Point(15, 225)
        Me.absoluteValue.Name = "absoluteValue"
        Me.absoluteValue.Size = New System.Drawing.Size(135, 17)
        Me.absoluteValue.TabIndex = 1
        Me.absoluteValue.Text = "Include Absolute Value"
        Me.absoluteValue.UseVisualStyleBackColor = False
        '
        'openEnded
        '
        Me.openEnded.AutoSize = True
        Me.openEnded.BackColor = System.Drawing.Color.Transparent
        Me.openEnded.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "keepChoice", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.openEnded.Location = New System.Drawing.Point(12, 33)
        Me.openEnded.Name = "openEnded"
        Me.openEnded.Size = New System.Drawing.Size(97, 17)
        Me.openEnded.TabIndex = 1
        Me.openEnded.Text = "Free Response"
        Me.openEnded.UseVisualStyleBackColor = False
        '
        'multChoice
        '
        Me.multChoice.AutoSize = True
        Me.multChoice.BackColor = System.Drawing.Color.Transparent
        Me.multChoice.Checked = True
        Me.multChoice.Location = New System.Drawing.Point(12, 10)
        Me.multChoice.Name = "multChoice"
        Me.multChoice.Size = New System.Drawing.Size(97, 17)
        Me.multChoice.TabIndex = 0
        Me.multChoice.TabStop = True
        Me.multChoice.Text = "Multiple Choice"
        Me.multChoice.UseVisualStyleBackColor = False
        '
        'twoTermsCount
        '
        Me.twoTermsCount.Enabled = False
        Me.twoTermsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.twoTermsCount.Location = New System.Drawing.Point(189, 14)
        Me.twoTermsCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.twoTermsCount.Name = "twoTermsCount"
        Me.twoTermsCount.Size = New System.Drawing.Size(46, 22)
        Me.twoTermsCount.TabIndex = 12
        Me.twoTermsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.toolBarColor_copy
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.printFile, Me.saveAllButton, Me.saveOneOnly, Me.preview, Me.generateForms, Me.createHeader, Me.numForms, Me.clear, Me.ToolStripSeparator1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(80, 497)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'printFile
        '
        Me.printFile.Enabled = False
        Me.printFile.ForeColor = System.Drawing.Color.White
        Me.printFile.Image = CType(resources.GetObject("printFile.Image"), System.Drawing.Image)
        Me.printFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.printFile.Name = "printFile"
        Me.printFile.Size = New System.Drawing.Size(77, 20)
        Me.printFile.Text = "Print"
        Me.printFile.ToolTipText = "Print current worksheet."
        '
        'saveAllButton
        '
        Me.saveAllButton.Enabled = False
        Me.saveAllButton.ForeColor = System.Drawing.Color.White
        Me.saveAllButton.Image = CType(resources.GetObject("saveAllButton.Image"), System.Drawing.Image)
        Me.saveAllButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveAllButton.Name = "saveAllButton"
        Me.saveAllButton.Size = New System.Drawing.Size(77, 20)
        Me.saveAllButton.Text = "Save All"
        Me.saveAllButton.ToolTipText = "Save all worksheets."
        '
        'saveOneOnly
        '
        Me.saveOneOnly.Enabled = False
        Me.saveOneOnly.ForeColor = System.Drawing.Color.White
        Me.saveOneOnly.Image = CType(resources.GetObject("saveOneOnly.Image"), System.Drawing.Image)
        Me.saveOneOnly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveOneOnly.Name = "saveOneOnly"
        Me.saveOneOnly.Size = New System.Drawing.Size(77, 20)
        Me.saveOneOnly.Text = "Save Only"
        Me.saveOneOnly.ToolTipText = "Save only the worksheet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the preview box."
        '
        'preview
        '
        Me.preview.Enabled = False
        Me.preview.ForeColor = System.Drawing.Color.White
        Me.preview.Image = CType(resources.GetObject("preview.Image"), System.Drawing.Image)
        Me.preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.preview.Name = "preview"
        Me.preview.Size = New System.Drawing.Size(77, 20)
        Me.preview.Text = "Preview"
        Me.preview.ToolTipText = "Preview Worksheet"
        '
        'generateForms
        '
        Me.generateForms.Enabled = False
        Me.generateForms.ForeColor = System.Drawing.Color.White
        Me.generateForms.Image = CType(resources.GetObject("generateForms.Image"), System.Drawing.Image)
        Me.generateForms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.generateForms.Name = "generateForms"
        Me.generateForms.Size = New System.Drawing.Size(77, 20)
        Me.generateForms.Text = "Generate"
        Me.generateForms.ToolTipText = "Generate Worksheet"
        '
        'createHeader
        '
        Me.createHeader.ForeColor = System.Drawing.Color.White
        Me.createHeader.Image = CType(resources.GetObject("createHeader.Image"), System.Drawing.Image)
        Me.createHeader.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.createHeader.Name = "createHeader"
        Me.createHeader.Size = New System.Drawing.Size(77, 20)
        Me.createHeader.Text = "Header"
        Me.createHeader.ToolTipText = "Create header for worksheet."
        '
        'numForms
        '
        Me.numForms.AutoSize = False
        Me.numForms.DropDownWidth = 35
        Me.numForms.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.numForms.MaxDropDownItems = 3
        Me.numForms.Name = "numForms"
        Me.numForms.Size = New System.Drawing.Size(30, 23)
        Me.numForms.Text = "1"
        Me.numForms.ToolTipText = "Choose the number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of forms."
        '
        'clear
        '
        Me.clear.Enabled = False
        Me.clear.ForeColor = System.Drawing.Color.White
        Me.clear.Image = CType(resources.GetObject("clear.Image"), System.Drawing.Image)
        Me.clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(77, 20)
        Me.clear.Text = "Clear"
        Me.clear.ToolTipText = "Clear questions and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "answers."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(77, 6)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.IsLink = True
        Me.ToolStripLabel1.LinkColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(77, 15)
        Me.ToolStripLabel1.Text = "Go To Ralnonix"
        '
        'answerPreview
        '
        Me.answerPreview.BackColor = System.Drawing.Color.White
        Me.answerPreview.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.answerPreview.Location = New System.Drawing.Point(879, 146)
        Me.answerPreview.Name = "answerPreview"
        Me.answerPreview.ReadOnly = True
        Me.answerPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.answerPreview.Size = New System.Drawing.Size(109, 242)
        Me.answerPreview.TabIndex = 16
        Me.answerPreview.Text = ""
        Me.answerPreview.Visible = False
        '
        'questionPreview
        '
        Me.questionPreview.BackColor = System.Drawing.Color.White
        Me.questionPreview.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.questionPreview.Location = New System.Drawing.Point(535, 162)
        Me.questionPreview.Name = "questionPreview"
        Me.questionPreview.ReadOnly = True
        Me.questionPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.questionPreview.Size = New System.Drawing.Size(786, 242)
        Me.questionPreview.TabIndex = 15
        Me.questionPreview.Text = " "
        Me.questionPreview.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 26)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Choose the maximum number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to use for the questions."
        '
        'toggleQuestions
        '
        Me.toggleQuestions.AutoSize = True
        Me.toggleQuestions.BackColor = System.Drawing.Color.Transparent
        Me.toggleQuestions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.toggleQuestions.Location = New System.Drawing.Point(14, 15)
        Me.toggleQuestions.Name = "toggleQuestions"
        Me.toggleQuestions.Size = New System.Drawing.Size(107, 17)
        Me.toggleQuestions.TabIndex = 83
        Me.toggleQuestions.Text = "Shuffle questions"
        Me.toggleQuestions.UseVisualStyleBackColor = False
        '
        'toggleAnswers
        '
        Me.toggleAnswers.AutoSize = True
        Me.toggleAnswers.BackColor = System.Drawing.Color.Transparent
        Me.toggleAnswers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.toggleAnswers.Location = New System.Drawing.Point(14, 38)
        Me.toggleAnswers.Name = "toggleAnswers"
        Me.toggleAnswers.Size = New System.Drawing.Size(101, 17)
        Me.toggleAnswers.TabIndex = 82
        Me.toggleAnswers.Text = "Shuffle answers"
        Me.toggleAnswers.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'totalPagez
        '
        Me.totalPagez.Enabled = False
        Me.totalPagez.Location = New System.Drawing.Point(100, 31)
        Me.totalPagez.Name = "totalPagez"
        Me.totalPagez.Size = New System.Drawing.Size(32, 20)
        Me.totalPagez.TabIndex = 94
        Me.totalPagez.Text = "0"
        Me.totalPagez.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.totalPagez, "Is updated when the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "worksheet is generated.")
        '
        'fiveTerms
        '
        Me.fiveTerms.AutoSize = True
        Me.fiveTerms.BackColor = System.Drawing.Color.Transparent
        Me.fiveTerms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fiveTerms.Location = New System.Drawing.Point(14, 101)
        Me.fiveTerms.Name = "fiveTerms"
        Me.fiveTerms.Size = New System.Drawing.Size(74, 17)
        Me.fiveTerms.TabIndex = 169
        Me.fiveTerms.Text = "Five terms"
        Me.ToolTip1.SetToolTip(Me.fiveTerms, "1 + 2 - 3 + 4 - 5")
        Me.fiveTerms.UseVisualStyleBackColor = False
        '
        'fourTerms
        '
        Me.fourTerms.AutoSize = True
        Me.fourTerms.BackColor = System.Drawing.Color.Transparent
        Me.fourTerms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fourTerms.Location = New System.Drawing.Point(14, 71)
        Me.fourTerms.Name = "fourTerms"
        Me.fourTerms.Size = New System.Drawing.Size(75, 17)
        Me.fourTerms.TabIndex = 170
        Me.fourTerms.Text = "Four terms"
        Me.ToolTip1.SetToolTip(Me.fourTerms, "1 + 2 - 3 + 4")
        Me.fourTerms.UseVisualStyleBackColor = False
        '
        'threeTerms
        '
        Me.threeTerms.AutoSize = True
        Me.threeTerms.BackColor = System.Drawing.Color.Transparent
        Me.threeTerms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.threeTerms.Location = New System.Drawing.Point(14, 41)
        Me.threeTerms.Name = "threeTerms"
        Me.threeTerms.Size = New System.Drawing.Size(82, 17)
        Me.threeTerms.TabIndex = 171
        Me.threeTerms.Text = "Three terms"
        Me.ToolTip1.SetToolTip(Me.threeTerms, "1 + 2 - 3")
        Me.threeTerms.UseVisualStyleBackColor = False
        '
        'twoTerms
        '
        Me.twoTerms.AutoSize = True
        Me.twoTerms.BackColor = System.Drawing.Color.Transparent
        Me.twoTerms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.twoTerms.Location = New System.Drawing.Point(14, 11)
        Me.twoTerms.Name = "twoTerms"
        Me.twoTerms.Size = New System.Drawing.Size(75, 17)
        Me.twoTerms.TabIndex = 172
        Me.twoTerms.Text = "Two terms"
        Me.ToolTip1.SetToolTip(Me.twoTerms, "1 + 2")
        Me.twoTerms.UseVisualStyleBackColor = False
        '
        'numQuest
        '
        Me.numQuest.Enabled = False
        Me.numQuest.Location = New System.Drawing.Point(100, 9)
        Me.numQuest.Name = "numQuest"
        Me.numQuest.Size = New System.Drawing.Size(32, 20)
        Me.numQuest.TabIndex = 176
        Me.numQuest.Text = "0"
        Me.numQuest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numQuest, "Is updated when the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "worksheet is generated.")
        '
        'largePreview
        '
        Me.largePreview.BackColor = System.Drawing.Color.Transparent
        Me.largePreview.Location = New System.Drawing.Point(355, 456)
        Me.largePreview.Name = "largePreview"
        Me.largePreview.Size = New System.Drawing.Size(57, 33)
        Me.largePreview.TabIndex = 190
        Me.largePreview.Text = "LP"
        Me.ToolTip1.SetToolTip(Me.largePreview, "Click for a larger" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "preview window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to open.")
        Me.largePreview.UseVisualStyleBackColor = False
        Me.largePreview.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackgroundImage = My.Resources.Resources.integerBackPanel
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.twoTerms)
        Me.GroupBox2.Controls.Add(Me.fiveTerms)
        Me.GroupBox2.Controls.Add(Me.threeTerms)
        Me.GroupBox2.Controls.Add(Me.fourTerms)
        Me.GroupBox2.Location = New System.Drawing.Point(94, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 130)
        Me.GroupBox2.TabIndex = 185
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Questions will generate in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the order shown.  Check" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Shuffle questions"" to randomly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "change the order.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Total pages"
        Me.ToolTip1.SetToolTip(Me.Label5, "Total does not include the page")
        '
        'threeTermsCount
        '
        Me.threeTermsCount.Enabled = False
        Me.threeTermsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.threeTermsCount.Location = New System.Drawing.Point(189, 44)
        Me.threeTermsCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.threeTermsCount.Name = "threeTermsCount"
        Me.threeTermsCount.Size = New System.Drawing.Size(46, 22)
        Me.threeTermsCount.TabIndex = 175
        Me.threeTermsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fourTermsCount
        '
        Me.fourTermsCount.Enabled = False
        Me.fourTermsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fourTermsCount.Location = New System.Drawing.Point(189, 74)
        Me.fourTermsCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.fourTermsCount.Name = "fourTermsCount"
        Me.fourTermsCount.Size = New System.Drawing.Size(46, 22)
        Me.fourTermsCount.TabIndex = 174
        Me.fourTermsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fiveTermsCount
        '
        Me.fiveTermsCount.Enabled = False
        Me.fiveTermsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fiveTermsCount.Location = New System.Drawing.Point(188, 104)
        Me.fiveTermsCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.fiveTermsCount.Name = "fiveTermsCount"
        Me.fiveTermsCount.Size = New System.Drawing.Size(46, 22)
        Me.fiveTermsCount.TabIndex = 173
        Me.fiveTermsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(234, 458)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Form Scroll"
        Me.Label6.Visible = False
        '
        'separator
        '
        Me.separator.AutoSize = True
        Me.separator.BackColor = System.Drawing.Color.Transparent
        Me.separator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.separator.Location = New System.Drawing.Point(15, 189)
        Me.separator.Name = "separator"
        Me.separator.Size = New System.Drawing.Size(104, 30)
        Me.separator.TabIndex = 85
        Me.separator.Text = "Include question" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "separator"
        Me.separator.UseVisualStyleBackColor = False
        '
        'pageNum
        '
        Me.pageNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pageNum.Location = New System.Drawing.Point(303, 456)
        Me.pageNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.pageNum.Name = "pageNum"
        Me.pageNum.Size = New System.Drawing.Size(46, 20)
        Me.pageNum.TabIndex = 84
        Me.pageNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pageNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.pageNum.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 26)
        Me.Label7.TabIndex = 167
        Me.Label7.Text = "Choose the maximum number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of questions per page."
        '
        'maxProblems
        '
        Me.maxProblems.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxProblems.Location = New System.Drawing.Point(401, 17)
        Me.maxProblems.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.maxProblems.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.maxProblems.Name = "maxProblems"
        Me.maxProblems.Size = New System.Drawing.Size(47, 22)
        Me.maxProblems.TabIndex = 166
        Me.maxProblems.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxProblems.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "Total questions"
        '
        'warnings
        '
        Me.warnings.AutoSize = True
        Me.warnings.BackColor = System.Drawing.Color.Transparent
        Me.warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warnings.Location = New System.Drawing.Point(94, 448)
        Me.warnings.Name = "warnings"
        Me.warnings.Size = New System.Drawing.Size(74, 13)
        Me.warnings.TabIndex = 182
        Me.warnings.Text = "No messages."
        '
        'hints
        '
        Me.hints.AutoSize = True
        Me.hints.BackColor = System.Drawing.Color.Transparent
        Me.hints.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.hints.CheckState = My.MySettings.Default.keepHints
        Me.hints.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepHints", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.hints.Location = New System.Drawing.Point(14, 271)
        Me.hints.Name = "hints"
        Me.hints.Size = New System.Drawing.Size(48, 17)
        Me.hints.TabIndex = 183
        Me.hints.Text = "hints"
        Me.hints.UseVisualStyleBackColor = False
        '
        'verticalNumbering
        '
        Me.verticalNumbering.AutoSize = True
        Me.verticalNumbering.BackColor = System.Drawing.Color.Transparent
        Me.verticalNumbering.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.verticalNumbering.CheckState = My.MySettings.Default.keepAlignment
        Me.verticalNumbering.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepAlignment", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.verticalNumbering.Location = New System.Drawing.Point(15, 248)
        Me.verticalNumbering.Name = "verticalNumbering"
        Me.verticalNumbering.Size = New System.Drawing.Size(172, 17)
        Me.verticalNumbering.TabIndex = 168
        Me.verticalNumbering.Text = "Check for horizontal numbering"
        Me.verticalNumbering.UseVisualStyleBackColor = False
        '
        'positive
        '
        Me.positive.AutoSize = True
        Me.positive.BackColor = System.Drawing.Color.Transparent
        Me.positive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.positive.Checked = True
        Me.positive.CheckState = My.MySettings.Default.keepPosChecked
        Me.positive.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepPosChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.positive.Location = New System.Drawing.Point(14, 61)
        Me.positive.Name = "positive"
        Me.positive.Size = New System.Drawing.Size(106, 17)
        Me.positive.TabIndex = 92
        Me.positive.Text = "Positive numbers"
        Me.positive.UseVisualStyleBackColor = False
        '
        'negative
        '
        Me.negative.AutoSize = True
        Me.negative.BackColor = System.Drawing.Color.Transparent
        Me.negative.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.negative.Checked = True
        Me.negative.CheckState = My.MySettings.Default.keepNegChecked
        Me.negative.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepNegChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.negative.Location = New System.Drawing.Point(14, 84)
        Me.negative.Name = "negative"
        Me.negative.Size = New System.Drawing.Size(112, 17)
        Me.negative.TabIndex = 91
        Me.negative.Text = "Negative numbers"
        Me.negative.UseVisualStyleBackColor = False
        '
        'addition
        '
        Me.addition.AutoSize = True
        Me.addition.BackColor = System.Drawing.Color.Transparent
        Me.addition.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.addition.Checked = True
        Me.addition.CheckState = My.MySettings.Default.keepAddChecked
        Me.addition.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepAddChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.addition.Location = New System.Drawing.Point(15, 143)
        Me.addition.Name = "addition"
        Me.addition.Size = New System.Drawing.Size(64, 17)
        Me.addition.TabIndex = 89
        Me.addition.Text = "Addition"
        Me.addition.UseVisualStyleBackColor = False
        '
        'subtraction
        '
        Me.subtraction.AutoSize = True
        Me.subtraction.BackColor = System.Drawing.Color.Transparent
        Me.subtraction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.subtraction.Checked = True
        Me.subtraction.CheckState = My.MySettings.Default.keepSubChecked
        Me.subtraction.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepSubChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.subtraction.Location = New System.Drawing.Point(15, 166)
        Me.subtraction.Name = "subtraction"
        Me.subtraction.Size = New System.Drawing.Size(80, 17)
        Me.subtraction.TabIndex = 88
        Me.subtraction.Text = "Subtraction"
        Me.subtraction.UseVisualStyleBackColor = False
        '
        'zeroOption
        '
        Me.zeroOption.AutoSize = True
        Me.zeroOption.BackColor = System.Drawing.Color.Transparent
        Me.zeroOption.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.zeroOption.CheckState = My.MySettings.Default.keepIncZero
        Me.zeroOption.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepIncZero", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.zeroOption.Location = New System.Drawing.Point(14, 107)
        Me.zeroOption.Name = "zeroOption"
        Me.zeroOption.Size = New System.Drawing.Size(95, 30)
        Me.zeroOption.TabIndex = 87
        Me.zeroOption.Text = "Include zero in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the problems"
        Me.zeroOption.UseVisualStyleBackColor = False
        '
        'maxNumber
        '
        Me.maxNumber.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepMaxNumber", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxNumber.Location = New System.Drawing.Point(401, 54)
        Me.maxNumber.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.maxNumber.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.maxNumber.Name = "maxNumber"
        Me.maxNumber.Size = New System.Drawing.Size(46, 22)
        Me.maxNumber.TabIndex = 17
        Me.maxNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxNumber.Value = My.MySettings.Default.keepMaxNumber
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImage = My.Resources.Resources.integerBackPanel
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.openEnded)
        Me.GroupBox1.Controls.Add(Me.multChoice)
        Me.GroupBox1.Location = New System.Drawing.Point(303, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 63)
        Me.GroupBox1.TabIndex = 184
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.integerBackPanel
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.toggleQuestions)
        Me.Panel1.Controls.Add(Me.toggleAnswers)
        Me.Panel1.Controls.Add(Me.subtraction)
        Me.Panel1.Controls.Add(Me.hints)
        Me.Panel1.Controls.Add(Me.addition)
        Me.Panel1.Controls.Add(Me.positive)
        Me.Panel1.Controls.Add(Me.zeroOption)
        Me.Panel1.Controls.Add(Me.negative)
        Me.Panel1.Controls.Add(Me.separator)
        Me.Panel1.Controls.Add(Me.absoluteValue)
        Me.Panel1.Controls.Add(Me.verticalNumbering)
        Me.Panel1.Location = New System.Drawing.Point(94, 142)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(206, 303)
        Me.Panel1.TabIndex = 186
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.integerBackPanel
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.totalPagez)
        Me.Panel2.Controls.Add(Me.numQuest)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(303, 142)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(154, 63)
        Me.Panel2.TabIndex = 187
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.integerBackPanel
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(252, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(205, 82)
        Me.Panel3.TabIndex = 188
        '
        'panelPreview
        '
        Me.panelPreview.Controls.Add(Me.userViewQuestions)
        Me.panelPreview.Controls.Add(Me.userViewAnswers)
        Me.panelPreview.Location = New System.Drawing.Point(93, 6)
        Me.panelPreview.Name = "panelPreview"
        Me.panelPreview.Size = New System.Drawing.Size(651, 439)
        Me.panelPreview.TabIndex = 189
        Me.panelPreview.Visible = False
        '
        'userViewQuestions
        '
        Me.userViewQuestions.Location = New System.Drawing.Point(0, -6)
        Me.userViewQuestions.Name = "userViewQuestions"
        Me.userViewQuestions.ReadOnly = True
        Me.userViewQuestions.Size = New System.Drawing.Size(504, 446)
        Me.userViewQuestions.TabIndex = 0
        Me.userViewQuestions.Text = ""
        Me.userViewQuestions.Visible = False
        '
        'userViewAnswers
        '
        Me.userViewAnswers.Location = New System.Drawing.Point(510, -3)
        Me.userViewAnswers.Name = "userViewAnswers"
        Me.userViewAnswers.ReadOnly = True
        Me.userViewAnswers.Size = New System.Drawing.Size(138, 442)
        Me.userViewAnswers.TabIndex = 1
        Me.userViewAnswers.Text = ""
        Me.userViewAnswers.Visible = False
        '
        'fPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.BackgroundImage = My.Resources.Resources.toolStripColor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(469, 497)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.largePreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.twoTermsCount)
        Me.Controls.Add(Me.fiveTermsCount)
        Me.Controls.Add(Me.warnings)
        Me.Controls.Add(Me.threeTermsCount)
        Me.Controls.Add(Me.answerPreview)
        Me.Controls.Add(Me.fourTermsCount)
        Me.Controls.Add(Me.questionPreview)
        Me.Controls.Add(Me.maxProblems)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pageNum)
        Me.Controls.Add(Me.maxNumber)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panelPreview)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fPreview"
        Me.Text = "Adding and Subtracting Integers"
        CType(Me.twoTermsCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.threeTermsCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fourTermsCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fiveTermsCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxProblems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.panelPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents absoluteValue As System.Windows.Forms.CheckBox
    Friend WithEvents openEnded As System.Windows.Forms.RadioButton
    Friend WithEvents multChoice As System.Windows.Forms.RadioButton
    Friend WithEvents twoTermsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents printFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveOneOnly As System.Windows.Forms.ToolStripButton
    Friend WithEvents generateForms As System.Windows.Forms.ToolStripButton
    Friend WithEvents createHeader As System.Windows.Forms.ToolStripButton
    Friend WithEvents numForms As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents answerPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents questionPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents maxNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents toggleQuestions As System.Windows.Forms.CheckBox
    Friend WithEvents toggleAnswers As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents separator As System.Windows.Forms.CheckBox
    Friend WithEvents pageNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents zeroOption As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents subtraction As System.Windows.Forms.CheckBox
    Friend WithEvents addition As System.Windows.Forms.CheckBox
    Friend WithEvents negative As System.Windows.Forms.CheckBox
    Friend WithEvents positive As System.Windows.Forms.CheckBox
    Friend WithEvents totalPagez As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents maxProblems As System.Windows.Forms.NumericUpDown
    Friend WithEvents verticalNumbering As System.Windows.Forms.CheckBox
    Friend WithEvents fiveTerms As System.Windows.Forms.CheckBox
    Friend WithEvents fourTerms As System.Windows.Forms.CheckBox
    Friend WithEvents threeTerms As System.Windows.Forms.CheckBox
    Friend WithEvents twoTerms As System.Windows.Forms.CheckBox
    Friend WithEvents fiveTermsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents fourTermsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents threeTermsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents numQuest As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents warnings As System.Windows.Forms.Label
    Friend WithEvents hints As System.Windows.Forms.CheckBox
    Friend WithEvents preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents panelPreview As System.Windows.Forms.Panel
    Friend WithEvents userViewAnswers As System.Windows.Forms.RichTextBox
    Friend WithEvents userViewQuestions As System.Windows.Forms.RichTextBox
    Friend WithEvents largePreview As System.Windows.Forms.Button

End Class
