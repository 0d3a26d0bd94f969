<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ImportFootForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.HeaderCheckBox = New System.Windows.Forms.CheckBox()
        Me.HeaderTextBox = New System.Windows.Forms.TextBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.FootCheckBox = New System.Windows.Forms.CheckBox()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.GeneralTabPage = New System.Windows.Forms.TabPage()
        Me.WidthCheckBox = New System.Windows.Forms.CheckBox()
        Me.ThicknessCheckBox = New System.Windows.Forms.CheckBox()
        Me.GeneralCheckBox = New System.Windows.Forms.CheckBox()
        Me.DetailsPanel = New System.Windows.Forms.Panel()
        Me.DetailsRadioOne = New System.Windows.Forms.RadioButton()
        Me.DetailsLabel = New System.Windows.Forms.Label()
        Me.DetailsRadioTwo = New System.Windows.Forms.RadioButton()
        Me.DetailsRadioThree = New System.Windows.Forms.RadioButton()
        Me.GeneralTextBox = New System.Windows.Forms.TextBox()
        Me.GeneralOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.GeneralOptionTextBox = New System.Windows.Forms.TextBox()
        Me.ScaleTextBox = New System.Windows.Forms.TextBox()
        Me.ScaleCheckBox = New System.Windows.Forms.CheckBox()
        Me.SizePanel = New System.Windows.Forms.Panel()
        Me.SizeRadioOne = New System.Windows.Forms.RadioButton()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.SizeRadioTwo = New System.Windows.Forms.RadioButton()
        Me.SizeRadioThree = New System.Windows.Forms.RadioButton()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.DetailsTabPage = New System.Windows.Forms.TabPage()
        Me.AnglesCheckBox = New System.Windows.Forms.CheckBox()
        Me.ArchCheckBox = New System.Windows.Forms.CheckBox()
        Me.HeightCheckBox = New System.Windows.Forms.CheckBox()
        Me.HeightTextBox = New System.Windows.Forms.TextBox()
        Me.LengthCheckBox = New System.Windows.Forms.CheckBox()
        Me.LengthTextBox = New System.Windows.Forms.TextBox()
        Me.SoleCheckBox = New System.Windows.Forms.CheckBox()
        Me.WidthButton = New System.Windows.Forms.Button()
        Me.Measurements = New System.Windows.Forms.TabPage()
        Me.MeasurementsButton = New System.Windows.Forms.Button()
        Me.OptionsPanel = New System.Windows.Forms.Panel()
        Me.OptionsLabel = New System.Windows.Forms.Label()
        Me.UnitMetricRadio = New System.Windows.Forms.RadioButton()
        Me.UnitImperialRadio = New System.Windows.Forms.RadioButton()
        Me.ScaleLabel = New System.Windows.Forms.Label()
        Me.OffsetTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.MainTabControl.SuspendLayout()
        Me.GeneralTabPage.SuspendLayout()
        Me.DetailsPanel.SuspendLayout()
        Me.SizePanel.SuspendLayout()
        Me.DetailsTabPage.SuspendLayout()
        Me.Measurements.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderCheckBox
        '
        Me.HeaderCheckBox.AutoSize = True
        Me.HeaderCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(78))
        Me.HeaderCheckBox.Name = StringTable.GetString(11325)
        Me.HeaderCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(79), NumericConstants.GetInt(27))
        Me.HeaderCheckBox.TabIndex = NumericConstants.GetInt(80)
        Me.HeaderCheckBox.Text = StringTable.GetString(11288)
        Me.HeaderCheckBox.UseVisualStyleBackColor = True
        '
        'HeaderTextBox
        '
        Me.HeaderTextBox.Enabled = False
        Me.HeaderTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(82))
        Me.HeaderTextBox.Name = StringTable.GetString(9446)
        Me.HeaderTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.HeaderTextBox.TabIndex = NumericConstants.GetInt(84)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(28), NumericConstants.GetInt(85))
        Me.HeaderLabel.Name = StringTable.GetString(9411)
        Me.HeaderLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(86), NumericConstants.GetInt(25))
        Me.HeaderLabel.TabIndex = NumericConstants.GetInt(87)
        Me.HeaderLabel.Text = StringTable.GetString(9220)
        '
        'NameTextBox
        '
        Me.NameTextBox.Enabled = False
        Me.NameTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(88))
        Me.NameTextBox.Name = StringTable.GetString(9286)
        Me.NameTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.NameTextBox.TabIndex = NumericConstants.GetInt(89)
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(28), NumericConstants.GetInt(90))
        Me.NameLabel.Name = StringTable.GetString(9299)
        Me.NameLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(91), NumericConstants.GetInt(25))
        Me.NameLabel.TabIndex = NumericConstants.GetInt(92)
        Me.NameLabel.Text = StringTable.GetString(9123)
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Enabled = False
        Me.CodeTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(93))
        Me.CodeTextBox.Name = StringTable.GetString(9157)
        Me.CodeTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.CodeTextBox.TabIndex = NumericConstants.GetInt(94)
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(28), NumericConstants.GetInt(95))
        Me.CodeLabel.Name = StringTable.GetString(8928)
        Me.CodeLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(96), NumericConstants.GetInt(25))
        Me.CodeLabel.TabIndex = NumericConstants.GetInt(97)
        Me.CodeLabel.Text = StringTable.GetString(8708)
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Enabled = False
        Me.NoteTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(98))
        Me.NoteTextBox.Name = StringTable.GetString(8817)
        Me.NoteTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.NoteTextBox.TabIndex = NumericConstants.GetInt(99)
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(28), NumericConstants.GetInt(100))
        Me.NoteLabel.Name = StringTable.GetString(8664)
        Me.NoteLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(101), NumericConstants.GetInt(25))
        Me.NoteLabel.TabIndex = NumericConstants.GetInt(102)
        Me.NoteLabel.Text = StringTable.GetString(8456)
        '
        'FootCheckBox
        '
        Me.FootCheckBox.AutoSize = True
        Me.FootCheckBox.Checked = True
        Me.FootCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FootCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(55))
        Me.FootCheckBox.Name = StringTable.GetString(8536)
        Me.FootCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(67), NumericConstants.GetInt(27))
        Me.FootCheckBox.TabIndex = NumericConstants.GetInt(103)
        Me.FootCheckBox.Text = StringTable.GetString(8394)
        Me.FootCheckBox.UseVisualStyleBackColor = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.GeneralTabPage)
        Me.MainTabControl.Controls.Add(Me.DetailsTabPage)
        Me.MainTabControl.Controls.Add(Me.Measurements)
        Me.MainTabControl.Location = New System.Drawing.Point(NumericConstants.GetInt(8), NumericConstants.GetInt(104))
        Me.MainTabControl.Name = StringTable.GetString(8231)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(NumericConstants.GetInt(105), NumericConstants.GetInt(106))
        Me.MainTabControl.TabIndex = NumericConstants.GetInt(107)
        '
        'GeneralTabPage
        '
        Me.GeneralTabPage.Controls.Add(Me.WidthCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.ThicknessCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.GeneralCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.DetailsPanel)
        Me.GeneralTabPage.Controls.Add(Me.FootCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.NoteTextBox)
        Me.GeneralTabPage.Controls.Add(Me.GeneralTextBox)
        Me.GeneralTabPage.Controls.Add(Me.NoteLabel)
        Me.GeneralTabPage.Controls.Add(Me.GeneralOptionCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.CodeTextBox)
        Me.GeneralTabPage.Controls.Add(Me.GeneralOptionTextBox)
        Me.GeneralTabPage.Controls.Add(Me.CodeLabel)
        Me.GeneralTabPage.Controls.Add(Me.NameTextBox)
        Me.GeneralTabPage.Controls.Add(Me.NameLabel)
        Me.GeneralTabPage.Controls.Add(Me.ScaleTextBox)
        Me.GeneralTabPage.Controls.Add(Me.HeaderTextBox)
        Me.GeneralTabPage.Controls.Add(Me.ScaleCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.SizePanel)
        Me.GeneralTabPage.Controls.Add(Me.HeaderLabel)
        Me.GeneralTabPage.Controls.Add(Me.OkButton)
        Me.GeneralTabPage.Controls.Add(Me.HeaderCheckBox)
        Me.GeneralTabPage.Location = New System.Drawing.Point(NumericConstants.GetInt(5), NumericConstants.GetInt(31))
        Me.GeneralTabPage.Name = StringTable.GetString(8298)
        Me.GeneralTabPage.Padding = New System.Windows.Forms.Padding(NumericConstants.GetInt(1))
        Me.GeneralTabPage.Size = New System.Drawing.Size(NumericConstants.GetInt(108), NumericConstants.GetInt(109))
        Me.GeneralTabPage.TabIndex = 0
        Me.GeneralTabPage.Text = StringTable.GetString(16270)
        Me.GeneralTabPage.UseVisualStyleBackColor = True
        '
        'WidthCheckBox
        '
        Me.WidthCheckBox.AutoSize = True
        Me.WidthCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(110))
        Me.WidthCheckBox.Name = StringTable.GetString(16375)
        Me.WidthCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(111), NumericConstants.GetInt(27))
        Me.WidthCheckBox.TabIndex = NumericConstants.GetInt(112)
        Me.WidthCheckBox.Text = StringTable.GetString(16349)
        Me.WidthCheckBox.UseVisualStyleBackColor = True
        '
        'ThicknessCheckBox
        '
        Me.ThicknessCheckBox.AutoSize = True
        Me.ThicknessCheckBox.Checked = True
        Me.ThicknessCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ThicknessCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(62))
        Me.ThicknessCheckBox.Name = StringTable.GetString(16159)
        Me.ThicknessCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(113), NumericConstants.GetInt(27))
        Me.ThicknessCheckBox.TabIndex = NumericConstants.GetInt(114)
        Me.ThicknessCheckBox.Text = StringTable.GetString(15605)
        Me.ThicknessCheckBox.UseVisualStyleBackColor = True
        '
        'GeneralCheckBox
        '
        Me.GeneralCheckBox.AutoSize = True
        Me.GeneralCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(115))
        Me.GeneralCheckBox.Name = StringTable.GetString(15404)
        Me.GeneralCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(17), NumericConstants.GetInt(27))
        Me.GeneralCheckBox.TabIndex = NumericConstants.GetInt(116)
        Me.GeneralCheckBox.Text = StringTable.GetString(15422)
        Me.GeneralCheckBox.UseVisualStyleBackColor = True
        '
        'DetailsPanel
        '
        Me.DetailsPanel.Controls.Add(Me.DetailsRadioOne)
        Me.DetailsPanel.Controls.Add(Me.DetailsLabel)
        Me.DetailsPanel.Controls.Add(Me.DetailsRadioTwo)
        Me.DetailsPanel.Controls.Add(Me.DetailsRadioThree)
        Me.DetailsPanel.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(7))
        Me.DetailsPanel.Name = StringTable.GetString(15208)
        Me.DetailsPanel.Size = New System.Drawing.Size(NumericConstants.GetInt(117), NumericConstants.GetInt(45))
        Me.DetailsPanel.TabIndex = NumericConstants.GetInt(118)
        '
        'DetailsRadioOne
        '
        Me.DetailsRadioOne.AutoSize = True
        Me.DetailsRadioOne.Location = New System.Drawing.Point(NumericConstants.GetInt(119), NumericConstants.GetInt(4))
        Me.DetailsRadioOne.Name = StringTable.GetString(15045)
        Me.DetailsRadioOne.Size = New System.Drawing.Size(NumericConstants.GetInt(120), NumericConstants.GetInt(27))
        Me.DetailsRadioOne.TabIndex = NumericConstants.GetInt(41)
        Me.DetailsRadioOne.Text = StringTable.GetString(14776)
        Me.DetailsRadioOne.UseVisualStyleBackColor = True
        '
        'DetailsLabel
        '
        Me.DetailsLabel.AutoSize = True
        Me.DetailsLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(5))
        Me.DetailsLabel.Name = StringTable.GetString(14775)
        Me.DetailsLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(46), NumericConstants.GetInt(25))
        Me.DetailsLabel.TabIndex = NumericConstants.GetInt(12)
        Me.DetailsLabel.Text = StringTable.GetString(14726)
        '
        'DetailsRadioTwo
        '
        Me.DetailsRadioTwo.AutoSize = True
        Me.DetailsRadioTwo.Location = New System.Drawing.Point(NumericConstants.GetInt(121), NumericConstants.GetInt(4))
        Me.DetailsRadioTwo.Name = StringTable.GetString(55216)
        Me.DetailsRadioTwo.Size = New System.Drawing.Size(NumericConstants.GetInt(122), NumericConstants.GetInt(27))
        Me.DetailsRadioTwo.TabIndex = 1
        Me.DetailsRadioTwo.Text = StringTable.GetString(53946)
        Me.DetailsRadioTwo.UseVisualStyleBackColor = True
        '
        'DetailsRadioThree
        '
        Me.DetailsRadioThree.AutoSize = True
        Me.DetailsRadioThree.Checked = True
        Me.DetailsRadioThree.Location = New System.Drawing.Point(NumericConstants.GetInt(50), NumericConstants.GetInt(4))
        Me.DetailsRadioThree.Name = StringTable.GetString(53892)
        Me.DetailsRadioThree.Size = New System.Drawing.Size(NumericConstants.GetInt(55), NumericConstants.GetInt(27))
        Me.DetailsRadioThree.TabIndex = 0
        Me.DetailsRadioThree.TabStop = True
        Me.DetailsRadioThree.Text = StringTable.GetString(53997)
        Me.DetailsRadioThree.UseVisualStyleBackColor = True
        '
        'GeneralTextBox
        '
        Me.GeneralTextBox.Enabled = False
        Me.GeneralTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(123))
        Me.GeneralTextBox.Name = StringTable.GetString(54014)
        Me.GeneralTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.GeneralTextBox.TabIndex = NumericConstants.GetInt(124)
        '
        'GeneralOptionCheckBox
        '
        Me.GeneralOptionCheckBox.AutoSize = True
        Me.GeneralOptionCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(125))
        Me.GeneralOptionCheckBox.Name = StringTable.GetString(53955)
        Me.GeneralOptionCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(82), NumericConstants.GetInt(27))
        Me.GeneralOptionCheckBox.TabIndex = NumericConstants.GetInt(126)
        Me.GeneralOptionCheckBox.Text = StringTable.GetString(53805)
        Me.GeneralOptionCheckBox.UseVisualStyleBackColor = True
        '
        'GeneralOptionTextBox
        '
        Me.GeneralOptionTextBox.Enabled = False
        Me.GeneralOptionTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(63))
        Me.GeneralOptionTextBox.Name = StringTable.GetString(53785)
        Me.GeneralOptionTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.GeneralOptionTextBox.TabIndex = NumericConstants.GetInt(127)
        '
        'ScaleTextBox
        '
        Me.ScaleTextBox.Enabled = False
        Me.ScaleTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(81), NumericConstants.GetInt(128))
        Me.ScaleTextBox.Name = StringTable.GetString(53877)
        Me.ScaleTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.ScaleTextBox.TabIndex = NumericConstants.GetInt(129)
        '
        'ScaleCheckBox
        '
        Me.ScaleCheckBox.AutoSize = True
        Me.ScaleCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(130))
        Me.ScaleCheckBox.Name = StringTable.GetString(53668)
        Me.ScaleCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(131), NumericConstants.GetInt(27))
        Me.ScaleCheckBox.TabIndex = NumericConstants.GetInt(132)
        Me.ScaleCheckBox.Text = StringTable.GetString(53638)
        Me.ScaleCheckBox.UseVisualStyleBackColor = True
        '
        'SizePanel
        '
        Me.SizePanel.Controls.Add(Me.SizeRadioOne)
        Me.SizePanel.Controls.Add(Me.SizeLabel)
        Me.SizePanel.Controls.Add(Me.SizeRadioTwo)
        Me.SizePanel.Controls.Add(Me.SizeRadioThree)
        Me.SizePanel.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(7))
        Me.SizePanel.Name = StringTable.GetString(53732)
        Me.SizePanel.Size = New System.Drawing.Size(NumericConstants.GetInt(117), NumericConstants.GetInt(45))
        Me.SizePanel.TabIndex = NumericConstants.GetInt(118)
        '
        'SizeRadioOne
        '
        Me.SizeRadioOne.AutoSize = True
        Me.SizeRadioOne.Location = New System.Drawing.Point(NumericConstants.GetInt(119), NumericConstants.GetInt(4))
        Me.SizeRadioOne.Name = StringTable.GetString(53707)
        Me.SizeRadioOne.Size = New System.Drawing.Size(NumericConstants.GetInt(120), NumericConstants.GetInt(27))
        Me.SizeRadioOne.TabIndex = NumericConstants.GetInt(41)
        Me.SizeRadioOne.Text = StringTable.GetString(14776)
        Me.SizeRadioOne.UseVisualStyleBackColor = True
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(5))
        Me.SizeLabel.Name = StringTable.GetString(53536)
        Me.SizeLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(46), NumericConstants.GetInt(25))
        Me.SizeLabel.TabIndex = NumericConstants.GetInt(12)
        Me.SizeLabel.Text = StringTable.GetString(14726)
        '
        'SizeRadioTwo
        '
        Me.SizeRadioTwo.AutoSize = True
        Me.SizeRadioTwo.Location = New System.Drawing.Point(NumericConstants.GetInt(121), NumericConstants.GetInt(4))
        Me.SizeRadioTwo.Name = StringTable.GetString(53601)
        Me.SizeRadioTwo.Size = New System.Drawing.Size(NumericConstants.GetInt(122), NumericConstants.GetInt(27))
        Me.SizeRadioTwo.TabIndex = 1
        Me.SizeRadioTwo.Text = StringTable.GetString(53946)
        Me.SizeRadioTwo.UseVisualStyleBackColor = True
        '
        'SizeRadioThree
        '
        Me.SizeRadioThree.AutoSize = True
        Me.SizeRadioThree.Checked = True
        Me.SizeRadioThree.Location = New System.Drawing.Point(NumericConstants.GetInt(50), NumericConstants.GetInt(4))
        Me.SizeRadioThree.Name = StringTable.GetString(53597)
        Me.SizeRadioThree.Size = New System.Drawing.Size(NumericConstants.GetInt(55), NumericConstants.GetInt(27))
        Me.SizeRadioThree.TabIndex = 0
        Me.SizeRadioThree.TabStop = True
        Me.SizeRadioThree.Text = StringTable.GetString(53997)
        Me.SizeRadioThree.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font(StringTable.GetString(53412), NumericConstants.GetFloat(0), System.Drawing.FontStyle.Bold, CType(NumericConstants.GetInt(1), System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(NumericConstants.GetInt(122), NumericConstants.GetInt(133))
        Me.OkButton.Name = StringTable.GetString(53396)
        Me.OkButton.Size = New System.Drawing.Size(NumericConstants.GetInt(134), NumericConstants.GetInt(50))
        Me.OkButton.TabIndex = NumericConstants.GetInt(135)
        Me.OkButton.Text = StringTable.GetString(53503)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'DetailsTabPage
        '
        Me.DetailsTabPage.Controls.Add(Me.AnglesCheckBox)
        Me.DetailsTabPage.Controls.Add(Me.ArchCheckBox)
        Me.DetailsTabPage.Controls.Add(Me.HeightCheckBox)
        Me.DetailsTabPage.Controls.Add(Me.HeightTextBox)
        Me.DetailsTabPage.Controls.Add(Me.LengthCheckBox)
        Me.DetailsTabPage.Controls.Add(Me.LengthTextBox)
        Me.DetailsTabPage.Controls.Add(Me.SoleCheckBox)
        Me.DetailsTabPage.Controls.Add(Me.WidthButton)
        Me.DetailsTabPage.Location = New System.Drawing.Point(NumericConstants.GetInt(5), NumericConstants.GetInt(31))
        Me.DetailsTabPage.Name = StringTable.GetString(53454)
        Me.DetailsTabPage.Padding = New System.Windows.Forms.Padding(NumericConstants.GetInt(1))
        Me.DetailsTabPage.Size = New System.Drawing.Size(NumericConstants.GetInt(108), NumericConstants.GetInt(136))
        Me.DetailsTabPage.TabIndex = 1
        Me.DetailsTabPage.Text = StringTable.GetString(53283)
        Me.DetailsTabPage.UseVisualStyleBackColor = True
        '
        'AnglesCheckBox
        '
        Me.AnglesCheckBox.AutoSize = True
        Me.AnglesCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(45))
        Me.AnglesCheckBox.Name = StringTable.GetString(53248)
        Me.AnglesCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(137), NumericConstants.GetInt(27))
        Me.AnglesCheckBox.TabIndex = NumericConstants.GetInt(138)
        Me.AnglesCheckBox.Text = StringTable.GetString(53360)
        Me.AnglesCheckBox.UseVisualStyleBackColor = True
        '
        'ArchCheckBox
        '
        Me.ArchCheckBox.AutoSize = True
        Me.ArchCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(139))
        Me.ArchCheckBox.Name = StringTable.GetString(53330)
        Me.ArchCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(140), NumericConstants.GetInt(27))
        Me.ArchCheckBox.TabIndex = NumericConstants.GetInt(141)
        Me.ArchCheckBox.Text = StringTable.GetString(61361)
        Me.ArchCheckBox.UseVisualStyleBackColor = True
        '
        'HeightCheckBox
        '
        Me.HeightCheckBox.AutoSize = True
        Me.HeightCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(142))
        Me.HeightCheckBox.Name = StringTable.GetString(61387)
        Me.HeightCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(143), NumericConstants.GetInt(27))
        Me.HeightCheckBox.TabIndex = NumericConstants.GetInt(144)
        Me.HeightCheckBox.Text = StringTable.GetString(61211)
        Me.HeightCheckBox.UseVisualStyleBackColor = True
        '
        'HeightTextBox
        '
        Me.HeightTextBox.Enabled = False
        Me.HeightTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(145), NumericConstants.GetInt(17))
        Me.HeightTextBox.Name = StringTable.GetString(61094)
        Me.HeightTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.HeightTextBox.TabIndex = NumericConstants.GetInt(146)
        '
        'LengthCheckBox
        '
        Me.LengthCheckBox.AutoSize = True
        Me.LengthCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(72))
        Me.LengthCheckBox.Name = StringTable.GetString(61079)
        Me.LengthCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(147), NumericConstants.GetInt(27))
        Me.LengthCheckBox.TabIndex = NumericConstants.GetInt(148)
        Me.LengthCheckBox.Text = StringTable.GetString(61130)
        Me.LengthCheckBox.UseVisualStyleBackColor = True
        '
        'LengthTextBox
        '
        Me.LengthTextBox.Enabled = False
        Me.LengthTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(145), NumericConstants.GetInt(149))
        Me.LengthTextBox.Name = StringTable.GetString(59599)
        Me.LengthTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(83), NumericConstants.GetInt(16))
        Me.LengthTextBox.TabIndex = NumericConstants.GetInt(150)
        '
        'SoleCheckBox
        '
        Me.SoleCheckBox.AutoSize = True
        Me.SoleCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(7), NumericConstants.GetInt(7))
        Me.SoleCheckBox.Name = StringTable.GetString(59204)
        Me.SoleCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(117), NumericConstants.GetInt(27))
        Me.SoleCheckBox.TabIndex = NumericConstants.GetInt(151)
        Me.SoleCheckBox.Text = StringTable.GetString(59043)
        Me.SoleCheckBox.UseVisualStyleBackColor = True
        '
        'WidthButton
        '
        Me.WidthButton.Font = New System.Drawing.Font(StringTable.GetString(53412), NumericConstants.GetFloat(0), System.Drawing.FontStyle.Bold, CType(NumericConstants.GetInt(1), System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.WidthButton.Location = New System.Drawing.Point(NumericConstants.GetInt(50), NumericConstants.GetInt(152))
        Me.WidthButton.Name = StringTable.GetString(59005)
        Me.WidthButton.Size = New System.Drawing.Size(NumericConstants.GetInt(134), NumericConstants.GetInt(50))
        Me.WidthButton.TabIndex = NumericConstants.GetInt(35)
        Me.WidthButton.Text = StringTable.GetString(58974)
        Me.WidthButton.UseVisualStyleBackColor = True
        '
        'Measurements
        '
        Me.Measurements.Controls.Add(Me.MeasurementsButton)
        Me.Measurements.Location = New System.Drawing.Point(NumericConstants.GetInt(5), NumericConstants.GetInt(31))
        Me.Measurements.Name = StringTable.GetString(58809)
        Me.Measurements.Size = New System.Drawing.Size(NumericConstants.GetInt(108), NumericConstants.GetInt(136))
        Me.Measurements.TabIndex = NumericConstants.GetInt(4)
        Me.Measurements.Text = StringTable.GetString(58809)
        Me.Measurements.UseVisualStyleBackColor = True
        '
        'MeasurementsButton
        '
        Me.MeasurementsButton.Font = New System.Drawing.Font(StringTable.GetString(53412), NumericConstants.GetFloat(0), System.Drawing.FontStyle.Bold, CType(NumericConstants.GetInt(1), System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.MeasurementsButton.Location = New System.Drawing.Point(NumericConstants.GetInt(153), NumericConstants.GetInt(154))
        Me.MeasurementsButton.Name = StringTable.GetString(58704)
        Me.MeasurementsButton.Size = New System.Drawing.Size(NumericConstants.GetInt(155), NumericConstants.GetInt(50))
        Me.MeasurementsButton.TabIndex = NumericConstants.GetInt(132)
        Me.MeasurementsButton.Text = StringTable.GetString(58381)
        Me.MeasurementsButton.UseVisualStyleBackColor = True
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.OptionsLabel)
        Me.OptionsPanel.Controls.Add(Me.UnitMetricRadio)
        Me.OptionsPanel.Controls.Add(Me.UnitImperialRadio)
        Me.OptionsPanel.Location = New System.Drawing.Point(NumericConstants.GetInt(13), NumericConstants.GetInt(8))
        Me.OptionsPanel.Name = StringTable.GetString(57698)
        Me.OptionsPanel.Size = New System.Drawing.Size(NumericConstants.GetInt(156), NumericConstants.GetInt(45))
        Me.OptionsPanel.TabIndex = NumericConstants.GetInt(157)
        '
        'OptionsLabel
        '
        Me.OptionsLabel.AutoSize = True
        Me.OptionsLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(1), NumericConstants.GetInt(5))
        Me.OptionsLabel.Name = StringTable.GetString(65427)
        Me.OptionsLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(44), NumericConstants.GetInt(25))
        Me.OptionsLabel.TabIndex = NumericConstants.GetInt(12)
        Me.OptionsLabel.Text = StringTable.GetString(65498)
        '
        'UnitMetricRadio
        '
        Me.UnitMetricRadio.AutoSize = True
        Me.UnitMetricRadio.Checked = True
        Me.UnitMetricRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(121), NumericConstants.GetInt(4))
        Me.UnitMetricRadio.Name = StringTable.GetString(65495)
        Me.UnitMetricRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(15), NumericConstants.GetInt(27))
        Me.UnitMetricRadio.TabIndex = 1
        Me.UnitMetricRadio.TabStop = True
        Me.UnitMetricRadio.Text = StringTable.GetString(65280)
        Me.UnitMetricRadio.UseVisualStyleBackColor = True
        '
        'UnitImperialRadio
        '
        Me.UnitImperialRadio.AutoSize = True
        Me.UnitImperialRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(50), NumericConstants.GetInt(4))
        Me.UnitImperialRadio.Name = StringTable.GetString(65348)
        Me.UnitImperialRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(57), NumericConstants.GetInt(27))
        Me.UnitImperialRadio.TabIndex = 0
        Me.UnitImperialRadio.Text = StringTable.GetString(65255)
        Me.UnitImperialRadio.UseVisualStyleBackColor = True
        '
        'ScaleLabel
        '
        Me.ScaleLabel.AutoSize = True
        Me.ScaleLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(26), NumericConstants.GetInt(139))
        Me.ScaleLabel.Name = StringTable.GetString(65238)
        Me.ScaleLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(153), NumericConstants.GetInt(25))
        Me.ScaleLabel.TabIndex = NumericConstants.GetInt(158)
        Me.ScaleLabel.Text = StringTable.GetString(65030)
        '
        'OffsetTextBox
        '
        Me.OffsetTextBox.Location = New System.Drawing.Point(NumericConstants.GetInt(159), NumericConstants.GetInt(160))
        Me.OffsetTextBox.Name = StringTable.GetString(64821)
        Me.OffsetTextBox.Size = New System.Drawing.Size(NumericConstants.GetInt(161), NumericConstants.GetInt(16))
        Me.OffsetTextBox.TabIndex = NumericConstants.GetInt(162)
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(NumericConstants.GetInt(163), NumericConstants.GetInt(164))
        Me.BrowseButton.Name = StringTable.GetString(64797)
        Me.BrowseButton.Size = New System.Drawing.Size(NumericConstants.GetInt(72), NumericConstants.GetInt(32))
        Me.BrowseButton.TabIndex = NumericConstants.GetInt(107)
        Me.BrowseButton.Text = StringTable.GetString(64750)
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'ImportFootForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(NumericConstants.GetFloat(1), NumericConstants.GetFloat(2))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(NumericConstants.GetInt(165), NumericConstants.GetInt(166))
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.OptionsPanel)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.OffsetTextBox)
        Me.Controls.Add(Me.ScaleLabel)
        Me.Name = StringTable.GetString(64132)
        Me.Text = StringTable.GetString(64132)
        Me.MainTabControl.ResumeLayout(False)
        Me.GeneralTabPage.ResumeLayout(False)
        Me.GeneralTabPage.PerformLayout()
        Me.DetailsPanel.ResumeLayout(False)
        Me.DetailsPanel.PerformLayout()
        Me.SizePanel.ResumeLayout(False)
        Me.SizePanel.PerformLayout()
        Me.DetailsTabPage.ResumeLayout(False)
        Me.DetailsTabPage.PerformLayout()
        Me.Measurements.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HeaderCheckBox As CheckBox
    Friend WithEvents HeaderTextBox As TextBox
    Friend WithEvents HeaderLabel As Label
    Friend WithEvents NameTextBox As TextBox
    Friend WithEvents NameLabel As Label
    Friend WithEvents CodeTextBox As TextBox
    Friend WithEvents CodeLabel As Label
    Friend WithEvents NoteTextBox As TextBox
    Friend WithEvents NoteLabel As Label
    Friend WithEvents FootCheckBox As CheckBox
    Friend WithEvents MainTabControl As TabControl
    Friend WithEvents GeneralTabPage As TabPage
    Friend WithEvents GeneralCheckBox As CheckBox
    Friend WithEvents GeneralTextBox As TextBox
    Friend WithEvents GeneralOptionCheckBox As CheckBox
    Friend WithEvents GeneralOptionTextBox As TextBox
    Friend WithEvents OptionsPanel As Panel
    Friend WithEvents OptionsLabel As Label
    Friend WithEvents UnitMetricRadio As RadioButton
    Friend WithEvents UnitImperialRadio As RadioButton
    Friend WithEvents ScaleTextBox As TextBox
    Friend WithEvents ScaleCheckBox As CheckBox
    Friend WithEvents OkButton As Button
    Friend WithEvents ScaleLabel As Label
    Friend WithEvents OffsetTextBox As TextBox
    Friend WithEvents BrowseButton As Button
    Friend WithEvents DetailsTabPage As TabPage
    Friend WithEvents DetailsPanel As Panel
    Friend WithEvents DetailsRadioOne As RadioButton
    Friend WithEvents DetailsLabel As Label
    Friend WithEvents DetailsRadioTwo As RadioButton
    Friend WithEvents DetailsRadioThree As RadioButton
    Friend WithEvents SizePanel As Panel
    Friend WithEvents SizeRadioOne As RadioButton
    Friend WithEvents SizeLabel As Label
    Friend WithEvents SizeRadioTwo As RadioButton
    Friend WithEvents SizeRadioThree As RadioButton
    Friend WithEvents LengthCheckBox As CheckBox
    Friend WithEvents LengthTextBox As TextBox
    Friend WithEvents WidthCheckBox As CheckBox
    Friend WithEvents WidthButton As Button
    Friend WithEvents HeightCheckBox As CheckBox
    Friend WithEvents HeightTextBox As TextBox
    Friend WithEvents ThicknessCheckBox As CheckBox
    Friend WithEvents AnglesCheckBox As CheckBox
    Friend WithEvents ArchCheckBox As CheckBox
    Friend WithEvents SoleCheckBox As CheckBox
    Friend WithEvents Measurements As TabPage
    Friend WithEvents MeasurementsButton As Button
End Class
