<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GradeFootwearForm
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
        Me.InsoleNameBox = New System.Windows.Forms.TextBox()
        Me.InsoleNameLabel = New System.Windows.Forms.Label()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.LengthBox = New System.Windows.Forms.TextBox()
        Me.WidthBox = New System.Windows.Forms.TextBox()
        Me.LengthLabel = New System.Windows.Forms.Label()
        Me.HeightBox = New System.Windows.Forms.TextBox()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.GradeButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.LeftSideRadio = New System.Windows.Forms.RadioButton()
        Me.RightSideRadio = New System.Windows.Forms.RadioButton()
        Me.OutlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.InsoleRadio = New System.Windows.Forms.RadioButton()
        Me.OutsoleRadio = New System.Windows.Forms.RadioButton()
        Me.MaterialBox = New System.Windows.Forms.TextBox()
        Me.MaterialLabel = New System.Windows.Forms.Label()
        Me.ColorLabel = New System.Windows.Forms.Label()
        Me.ColorBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'InsoleNameBox
        '
        Me.InsoleNameBox.Location = New System.Drawing.Point(NumericConstants.GetInt(455), NumericConstants.GetInt(325))
        Me.InsoleNameBox.Name = StringTable.GetString(15963)
        Me.InsoleNameBox.Size = New System.Drawing.Size(NumericConstants.GetInt(264), NumericConstants.GetInt(16))
        Me.InsoleNameBox.TabIndex = NumericConstants.GetInt(395)
        Me.InsoleNameBox.Text = StringTable.GetString(15798)
        '
        'InsoleNameLabel
        '
        Me.InsoleNameLabel.AutoSize = True
        Me.InsoleNameLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(72), NumericConstants.GetInt(69))
        Me.InsoleNameLabel.Name = StringTable.GetString(13931)
        Me.InsoleNameLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(339), NumericConstants.GetInt(25))
        Me.InsoleNameLabel.TabIndex = NumericConstants.GetInt(394)
        Me.InsoleNameLabel.Text = StringTable.GetString(13782)
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(104), NumericConstants.GetInt(440))
        Me.SizeLabel.Name = StringTable.GetString(13631)
        Me.SizeLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(372), NumericConstants.GetInt(25))
        Me.SizeLabel.TabIndex = NumericConstants.GetInt(391)
        Me.SizeLabel.Text = StringTable.GetString(13585)
        '
        'LengthBox
        '
        Me.LengthBox.Location = New System.Drawing.Point(NumericConstants.GetInt(455), NumericConstants.GetInt(456))
        Me.LengthBox.Name = StringTable.GetString(13694)
        Me.LengthBox.Size = New System.Drawing.Size(NumericConstants.GetInt(264), NumericConstants.GetInt(16))
        Me.LengthBox.TabIndex = NumericConstants.GetInt(413)
        Me.LengthBox.Text = StringTable.GetString(13650)
        '
        'WidthBox
        '
        Me.WidthBox.Location = New System.Drawing.Point(NumericConstants.GetInt(455), NumericConstants.GetInt(128))
        Me.WidthBox.Name = StringTable.GetString(13649)
        Me.WidthBox.Size = New System.Drawing.Size(NumericConstants.GetInt(264), NumericConstants.GetInt(16))
        Me.WidthBox.TabIndex = NumericConstants.GetInt(457)
        Me.WidthBox.Text = StringTable.GetString(13502)
        '
        'LengthLabel
        '
        Me.LengthLabel.AutoSize = True
        Me.LengthLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(104), NumericConstants.GetInt(458))
        Me.LengthLabel.Name = StringTable.GetString(13501)
        Me.LengthLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(244), NumericConstants.GetInt(25))
        Me.LengthLabel.TabIndex = NumericConstants.GetInt(459)
        Me.LengthLabel.Text = StringTable.GetString(13451)
        '
        'HeightBox
        '
        Me.HeightBox.Location = New System.Drawing.Point(NumericConstants.GetInt(455), NumericConstants.GetInt(137))
        Me.HeightBox.Name = StringTable.GetString(13519)
        Me.HeightBox.Size = New System.Drawing.Size(NumericConstants.GetInt(264), NumericConstants.GetInt(16))
        Me.HeightBox.TabIndex = NumericConstants.GetInt(390)
        Me.HeightBox.Text = StringTable.GetString(13524)
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(72), NumericConstants.GetInt(452))
        Me.HeightLabel.Name = StringTable.GetString(13368)
        Me.HeightLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(113), NumericConstants.GetInt(25))
        Me.HeightLabel.TabIndex = NumericConstants.GetInt(389)
        Me.HeightLabel.Text = StringTable.GetString(13360)
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font(StringTable.GetString(13341), NumericConstants.GetFloat(4), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(443), NumericConstants.GetInt(41))
        Me.NoteLabel.Name = StringTable.GetString(13175)
        Me.NoteLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(363), NumericConstants.GetInt(41))
        Me.NoteLabel.TabIndex = NumericConstants.GetInt(386)
        Me.NoteLabel.Text = StringTable.GetString(13135)
        '
        'GradeButton
        '
        Me.GradeButton.Font = New System.Drawing.Font(StringTable.GetString(13341), NumericConstants.GetFloat(3), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradeButton.Location = New System.Drawing.Point(NumericConstants.GetInt(23), NumericConstants.GetInt(419))
        Me.GradeButton.Name = StringTable.GetString(13149)
        Me.GradeButton.Size = New System.Drawing.Size(NumericConstants.GetInt(130), NumericConstants.GetInt(51))
        Me.GradeButton.TabIndex = NumericConstants.GetInt(460)
        Me.GradeButton.Text = StringTable.GetString(12941)
        Me.GradeButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Font = New System.Drawing.Font(StringTable.GetString(13341), NumericConstants.GetFloat(3), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Location = New System.Drawing.Point(NumericConstants.GetInt(225), NumericConstants.GetInt(419))
        Me.ExportButton.Name = StringTable.GetString(12952)
        Me.ExportButton.Size = New System.Drawing.Size(NumericConstants.GetInt(461), NumericConstants.GetInt(51))
        Me.ExportButton.TabIndex = NumericConstants.GetInt(398)
        Me.ExportButton.Text = StringTable.GetString(12944)
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'LeftSideRadio
        '
        Me.LeftSideRadio.AutoSize = True
        Me.LeftSideRadio.Checked = True
        Me.LeftSideRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(262), NumericConstants.GetInt(266))
        Me.LeftSideRadio.Name = StringTable.GetString(13041)
        Me.LeftSideRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(263), NumericConstants.GetInt(27))
        Me.LeftSideRadio.TabIndex = NumericConstants.GetInt(397)
        Me.LeftSideRadio.TabStop = True
        Me.LeftSideRadio.Text = StringTable.GetString(13001)
        Me.LeftSideRadio.UseVisualStyleBackColor = True
        '
        'RightSideRadio
        '
        Me.RightSideRadio.AutoSize = True
        Me.RightSideRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(357), NumericConstants.GetInt(266))
        Me.RightSideRadio.Name = StringTable.GetString(13019)
        Me.RightSideRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(330), NumericConstants.GetInt(27))
        Me.RightSideRadio.TabIndex = NumericConstants.GetInt(396)
        Me.RightSideRadio.Text = StringTable.GetString(12835)
        Me.RightSideRadio.UseVisualStyleBackColor = True
        '
        'OutlineCheckBox
        '
        Me.OutlineCheckBox.AutoSize = True
        Me.OutlineCheckBox.Checked = True
        Me.OutlineCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OutlineCheckBox.Location = New System.Drawing.Point(NumericConstants.GetInt(462), NumericConstants.GetInt(266))
        Me.OutlineCheckBox.Name = StringTable.GetString(12802)
        Me.OutlineCheckBox.Size = New System.Drawing.Size(NumericConstants.GetInt(104), NumericConstants.GetInt(27))
        Me.OutlineCheckBox.TabIndex = NumericConstants.GetInt(403)
        Me.OutlineCheckBox.Text = StringTable.GetString(12820)
        Me.OutlineCheckBox.UseVisualStyleBackColor = True
        '
        'InsoleRadio
        '
        Me.InsoleRadio.AutoSize = True
        Me.InsoleRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(85), NumericConstants.GetInt(266))
        Me.InsoleRadio.Name = StringTable.GetString(12919)
        Me.InsoleRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(72), NumericConstants.GetInt(27))
        Me.InsoleRadio.TabIndex = NumericConstants.GetInt(237)
        Me.InsoleRadio.Text = StringTable.GetString(52061)
        Me.InsoleRadio.UseVisualStyleBackColor = True
        '
        'OutsoleRadio
        '
        Me.OutsoleRadio.AutoSize = True
        Me.OutsoleRadio.Location = New System.Drawing.Point(NumericConstants.GetInt(312), NumericConstants.GetInt(266))
        Me.OutsoleRadio.Name = StringTable.GetString(50733)
        Me.OutsoleRadio.Size = New System.Drawing.Size(NumericConstants.GetInt(177), NumericConstants.GetInt(27))
        Me.OutsoleRadio.TabIndex = NumericConstants.GetInt(401)
        Me.OutsoleRadio.Text = StringTable.GetString(49541)
        Me.OutsoleRadio.UseVisualStyleBackColor = True
        '
        'MaterialBox
        '
        Me.MaterialBox.Location = New System.Drawing.Point(NumericConstants.GetInt(463), NumericConstants.GetInt(455))
        Me.MaterialBox.Name = StringTable.GetString(49532)
        Me.MaterialBox.Size = New System.Drawing.Size(NumericConstants.GetInt(264), NumericConstants.GetInt(16))
        Me.MaterialBox.TabIndex = NumericConstants.GetInt(405)
        Me.MaterialBox.Text = StringTable.GetString(56772)
        '
        'MaterialLabel
        '
        Me.MaterialLabel.AutoSize = True
        Me.MaterialLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(128), NumericConstants.GetInt(281))
        Me.MaterialLabel.Name = StringTable.GetString(56620)
        Me.MaterialLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(120), NumericConstants.GetInt(25))
        Me.MaterialLabel.TabIndex = NumericConstants.GetInt(406)
        Me.MaterialLabel.Text = StringTable.GetString(54952)
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Location = New System.Drawing.Point(NumericConstants.GetInt(110), NumericConstants.GetInt(324))
        Me.ColorLabel.Name = StringTable.GetString(54966)
        Me.ColorLabel.Size = New System.Drawing.Size(NumericConstants.GetInt(62), NumericConstants.GetInt(25))
        Me.ColorLabel.TabIndex = NumericConstants.GetInt(409)
        Me.ColorLabel.Text = StringTable.GetString(54931)
        '
        'ColorBox
        '
        Me.ColorBox.Location = New System.Drawing.Point(NumericConstants.GetInt(463), NumericConstants.GetInt(331))
        Me.ColorBox.Name = StringTable.GetString(55015)
        Me.ColorBox.Size = New System.Drawing.Size(NumericConstants.GetInt(82), NumericConstants.GetInt(16))
        Me.ColorBox.TabIndex = NumericConstants.GetInt(301)
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(NumericConstants.GetInt(131), NumericConstants.GetInt(349))
        Me.BrowseButton.Name = StringTable.GetString(54982)
        Me.BrowseButton.Size = New System.Drawing.Size(NumericConstants.GetInt(72), NumericConstants.GetInt(32))
        Me.BrowseButton.TabIndex = NumericConstants.GetInt(201)
        Me.BrowseButton.Text = StringTable.GetString(54999)
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font(StringTable.GetString(13341), NumericConstants.GetFloat(3), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(NumericConstants.GetInt(215), NumericConstants.GetInt(419))
        Me.SaveButton.Name = StringTable.GetString(54841)
        Me.SaveButton.Size = New System.Drawing.Size(NumericConstants.GetInt(218), NumericConstants.GetInt(51))
        Me.SaveButton.TabIndex = NumericConstants.GetInt(231)
        Me.SaveButton.Text = StringTable.GetString(60938)
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font(StringTable.GetString(13341), NumericConstants.GetFloat(3), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(NumericConstants.GetInt(463), NumericConstants.GetInt(419))
        Me.CloseButton.Name = StringTable.GetString(61036)
        Me.CloseButton.Size = New System.Drawing.Size(NumericConstants.GetInt(372), NumericConstants.GetInt(51))
        Me.CloseButton.TabIndex = NumericConstants.GetInt(411)
        Me.CloseButton.Text = StringTable.GetString(60921)
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'GradeFootwearForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(NumericConstants.GetFloat(1), NumericConstants.GetFloat(2))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(NumericConstants.GetInt(464), NumericConstants.GetInt(465))
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.ColorLabel)
        Me.Controls.Add(Me.ColorBox)
        Me.Controls.Add(Me.MaterialLabel)
        Me.Controls.Add(Me.MaterialBox)
        Me.Controls.Add(Me.OutsoleRadio)
        Me.Controls.Add(Me.InsoleRadio)
        Me.Controls.Add(Me.OutlineCheckBox)
        Me.Controls.Add(Me.RightSideRadio)
        Me.Controls.Add(Me.LeftSideRadio)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.InsoleNameBox)
        Me.Controls.Add(Me.InsoleNameLabel)
        Me.Controls.Add(Me.SizeLabel)
        Me.Controls.Add(Me.LengthBox)
        Me.Controls.Add(Me.WidthBox)
        Me.Controls.Add(Me.LengthLabel)
        Me.Controls.Add(Me.HeightBox)
        Me.Controls.Add(Me.HeightLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.GradeButton)
        Me.Name = StringTable.GetString(60894)
        Me.Text = StringTable.GetString(60894)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents InsoleNameBox As System.Windows.Forms.TextBox
    Friend WithEvents InsoleNameLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents LengthBox As System.Windows.Forms.TextBox
    Friend WithEvents WidthBox As System.Windows.Forms.TextBox
    Friend WithEvents LengthLabel As System.Windows.Forms.Label
    Friend WithEvents HeightBox As System.Windows.Forms.TextBox
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents GradeButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents LeftSideRadio As System.Windows.Forms.RadioButton
    Friend WithEvents RightSideRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OutlineCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents InsoleRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OutsoleRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MaterialBox As System.Windows.Forms.TextBox
    Friend WithEvents MaterialLabel As System.Windows.Forms.Label
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents ColorBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
