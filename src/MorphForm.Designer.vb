<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MorphForm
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

    Private Sub InitializeComponent()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ValueLabel1 = New System.Windows.Forms.Label()
        Me.ValueTextBox1 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox2 = New System.Windows.Forms.TextBox()
        Me.ValueLabel2 = New System.Windows.Forms.Label()
        Me.ValueTextBox3 = New System.Windows.Forms.TextBox()
        Me.ValueLabel3 = New System.Windows.Forms.Label()
        Me.ValueTextBox4 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox5 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox6 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox7 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox8 = New System.Windows.Forms.TextBox()
        Me.ValueTextBox9 = New System.Windows.Forms.TextBox()
        Me.UnitLabel1 = New System.Windows.Forms.Label()
        Me.UnitLabel2 = New System.Windows.Forms.Label()
        Me.UnitLabel3 = New System.Windows.Forms.Label()
        Me.UnitLabel4 = New System.Windows.Forms.Label()
        Me.UnitLabel5 = New System.Windows.Forms.Label()
        Me.EnableCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.OptionLabel1 = New System.Windows.Forms.Label()
        Me.OptionTextBox1 = New System.Windows.Forms.TextBox()
        Me.OptionLabel2 = New System.Windows.Forms.Label()
        Me.OptionTextBox2 = New System.Windows.Forms.TextBox()
        Me.OptionLabel3 = New System.Windows.Forms.Label()
        Me.OptionTextBox3 = New System.Windows.Forms.TextBox()
        Me.OptionTextBox4 = New System.Windows.Forms.TextBox()
        Me.OptionTextBox5 = New System.Windows.Forms.TextBox()
        Me.OptionLabel4 = New System.Windows.Forms.Label()
        Me.OptionLabel5 = New System.Windows.Forms.Label()
        Me.OptionTextBox6 = New System.Windows.Forms.TextBox()
        Me.OptionTextBox7 = New System.Windows.Forms.TextBox()
        Me.OptionTextBox8 = New System.Windows.Forms.TextBox()
        Me.OptionTextBox9 = New System.Windows.Forms.TextBox()
        Me.OptionLabel6 = New System.Windows.Forms.Label()
        Me.EnableCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ScaleTextBox = New System.Windows.Forms.TextBox()
        Me.ScaleLabel = New System.Windows.Forms.Label()
        Me.EnableCheckBox3 = New System.Windows.Forms.CheckBox()
        Me.EnableCheckBox4 = New System.Windows.Forms.CheckBox()
        Me.OffsetTextBox = New System.Windows.Forms.TextBox()
        Me.OffsetLabel1 = New System.Windows.Forms.Label()
        Me.OffsetLabel2 = New System.Windows.Forms.Label()
        Me.OffsetTextBox2 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(DataTables.GetInt(117), DataTables.GetInt(175))
        Me.NameTextBox.Name = StringTable.sus(9335)
        Me.NameTextBox.Size = New System.Drawing.Size(DataTables.GetInt(82), DataTables.GetInt(16))
        Me.NameTextBox.TabIndex = DataTables.GetInt(176)
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(DataTables.GetInt(119), DataTables.GetInt(177))
        Me.ApplyButton.Name = StringTable.sus(9067)
        Me.ApplyButton.Size = New System.Drawing.Size(DataTables.GetInt(72), DataTables.GetInt(32))
        Me.ApplyButton.TabIndex = DataTables.GetInt(178)
        Me.ApplyButton.Text = StringTable.sus(9073)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(DataTables.GetInt(66), DataTables.GetInt(62))
        Me.NameLabel.Name = StringTable.sus(8880)
        Me.NameLabel.Size = New System.Drawing.Size(DataTables.GetInt(72), DataTables.GetInt(25))
        Me.NameLabel.TabIndex = DataTables.GetInt(179)
        Me.NameLabel.Text = StringTable.sus(8797)
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font(StringTable.sus(8623), DataTables.GetFloat(0), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(DataTables.GetInt(180), DataTables.GetInt(181))
        Me.CancelButton.Name = StringTable.sus(8624)
        Me.CancelButton.Size = New System.Drawing.Size(DataTables.GetInt(142), DataTables.GetInt(50))
        Me.CancelButton.TabIndex = DataTables.GetInt(182)
        Me.CancelButton.Text = StringTable.sus(8585)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ValueLabel1
        '
        Me.ValueLabel1.AutoSize = True
        Me.ValueLabel1.Location = New System.Drawing.Point(DataTables.GetInt(15), DataTables.GetInt(183))
        Me.ValueLabel1.Name = StringTable.sus(8579)
        Me.ValueLabel1.Size = New System.Drawing.Size(DataTables.GetInt(184), DataTables.GetInt(25))
        Me.ValueLabel1.TabIndex = DataTables.GetInt(185)
        Me.ValueLabel1.Text = StringTable.sus(8602)
        '
        'ValueTextBox1
        '
        Me.ValueTextBox1.Location = New System.Drawing.Point(DataTables.GetInt(186), DataTables.GetInt(187))
        Me.ValueTextBox1.Name = StringTable.sus(8684)
        Me.ValueTextBox1.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox1.TabIndex = DataTables.GetInt(188)
        '
        'ValueTextBox2
        '
        Me.ValueTextBox2.Location = New System.Drawing.Point(DataTables.GetInt(186), DataTables.GetInt(189))
        Me.ValueTextBox2.Name = StringTable.sus(8690)
        Me.ValueTextBox2.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox2.TabIndex = DataTables.GetInt(190)
        '
        'ValueLabel2
        '
        Me.ValueLabel2.AutoSize = True
        Me.ValueLabel2.Location = New System.Drawing.Point(DataTables.GetInt(191), DataTables.GetInt(192))
        Me.ValueLabel2.Name = StringTable.sus(15936)
        Me.ValueLabel2.Size = New System.Drawing.Size(DataTables.GetInt(193), DataTables.GetInt(25))
        Me.ValueLabel2.TabIndex = DataTables.GetInt(194)
        Me.ValueLabel2.Text = StringTable.sus(15827)
        '
        'ValueTextBox3
        '
        Me.ValueTextBox3.Location = New System.Drawing.Point(DataTables.GetInt(195), DataTables.GetInt(196))
        Me.ValueTextBox3.Name = StringTable.sus(15653)
        Me.ValueTextBox3.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox3.TabIndex = DataTables.GetInt(197)
        '
        'ValueLabel3
        '
        Me.ValueLabel3.AutoSize = True
        Me.ValueLabel3.Location = New System.Drawing.Point(DataTables.GetInt(44), DataTables.GetInt(198))
        Me.ValueLabel3.Name = StringTable.sus(15720)
        Me.ValueLabel3.Size = New System.Drawing.Size(DataTables.GetInt(199), DataTables.GetInt(25))
        Me.ValueLabel3.TabIndex = DataTables.GetInt(200)
        Me.ValueLabel3.Text = StringTable.sus(15706)
        '
        'ValueTextBox4
        '
        Me.ValueTextBox4.Location = New System.Drawing.Point(DataTables.GetInt(201), DataTables.GetInt(202))
        Me.ValueTextBox4.Name = StringTable.sus(15535)
        Me.ValueTextBox4.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox4.TabIndex = DataTables.GetInt(203)
        '
        'ValueTextBox5
        '
        Me.ValueTextBox5.Location = New System.Drawing.Point(DataTables.GetInt(204), DataTables.GetInt(202))
        Me.ValueTextBox5.Name = StringTable.sus(14061)
        Me.ValueTextBox5.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox5.TabIndex = DataTables.GetInt(205)
        '
        'ValueTextBox6
        '
        Me.ValueTextBox6.Location = New System.Drawing.Point(DataTables.GetInt(206), DataTables.GetInt(202))
        Me.ValueTextBox6.Name = StringTable.sus(14016)
        Me.ValueTextBox6.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox6.TabIndex = DataTables.GetInt(207)
        '
        'ValueTextBox7
        '
        Me.ValueTextBox7.Location = New System.Drawing.Point(DataTables.GetInt(206), DataTables.GetInt(187))
        Me.ValueTextBox7.Name = StringTable.sus(52330)
        Me.ValueTextBox7.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox7.TabIndex = DataTables.GetInt(80)
        '
        'ValueTextBox8
        '
        Me.ValueTextBox8.Location = New System.Drawing.Point(DataTables.GetInt(204), DataTables.GetInt(187))
        Me.ValueTextBox8.Name = StringTable.sus(52341)
        Me.ValueTextBox8.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox8.TabIndex = DataTables.GetInt(118)
        '
        'ValueTextBox9
        '
        Me.ValueTextBox9.Location = New System.Drawing.Point(DataTables.GetInt(201), DataTables.GetInt(187))
        Me.ValueTextBox9.Name = StringTable.sus(49575)
        Me.ValueTextBox9.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ValueTextBox9.TabIndex = DataTables.GetInt(208)
        '
        'UnitLabel1
        '
        Me.UnitLabel1.AutoSize = True
        Me.UnitLabel1.Location = New System.Drawing.Point(DataTables.GetInt(209), DataTables.GetInt(183))
        Me.UnitLabel1.Name = StringTable.sus(49589)
        Me.UnitLabel1.Size = New System.Drawing.Size(DataTables.GetInt(210), DataTables.GetInt(25))
        Me.UnitLabel1.TabIndex = DataTables.GetInt(211)
        Me.UnitLabel1.Text = StringTable.sus(49514)
        '
        'UnitLabel2
        '
        Me.UnitLabel2.AutoSize = True
        Me.UnitLabel2.Location = New System.Drawing.Point(DataTables.GetInt(90), DataTables.GetInt(192))
        Me.UnitLabel2.Name = StringTable.sus(49489)
        Me.UnitLabel2.Size = New System.Drawing.Size(DataTables.GetInt(212), DataTables.GetInt(25))
        Me.UnitLabel2.TabIndex = DataTables.GetInt(84)
        Me.UnitLabel2.Text = StringTable.sus(49385)
        '
        'UnitLabel3
        '
        Me.UnitLabel3.AutoSize = True
        Me.UnitLabel3.Location = New System.Drawing.Point(DataTables.GetInt(213), DataTables.GetInt(214))
        Me.UnitLabel3.Name = StringTable.sus(49352)
        Me.UnitLabel3.Size = New System.Drawing.Size(DataTables.GetInt(26), DataTables.GetInt(25))
        Me.UnitLabel3.TabIndex = DataTables.GetInt(87)
        Me.UnitLabel3.Text = StringTable.sus(49374)
        '
        'UnitLabel4
        '
        Me.UnitLabel4.AutoSize = True
        Me.UnitLabel4.Location = New System.Drawing.Point(DataTables.GetInt(215), DataTables.GetInt(214))
        Me.UnitLabel4.Name = StringTable.sus(49192)
        Me.UnitLabel4.Size = New System.Drawing.Size(DataTables.GetInt(26), DataTables.GetInt(25))
        Me.UnitLabel4.TabIndex = DataTables.GetInt(89)
        Me.UnitLabel4.Text = StringTable.sus(49272)
        '
        'UnitLabel5
        '
        Me.UnitLabel5.AutoSize = True
        Me.UnitLabel5.Location = New System.Drawing.Point(DataTables.GetInt(216), DataTables.GetInt(214))
        Me.UnitLabel5.Name = StringTable.sus(49231)
        Me.UnitLabel5.Size = New System.Drawing.Size(DataTables.GetInt(26), DataTables.GetInt(25))
        Me.UnitLabel5.TabIndex = DataTables.GetInt(92)
        Me.UnitLabel5.Text = StringTable.sus(49222)
        '
        'EnableCheckBox1
        '
        Me.EnableCheckBox1.AutoSize = True
        Me.EnableCheckBox1.Checked = True
        Me.EnableCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableCheckBox1.Location = New System.Drawing.Point(DataTables.GetInt(46), DataTables.GetInt(217))
        Me.EnableCheckBox1.Name = StringTable.sus(49232)
        Me.EnableCheckBox1.Size = New System.Drawing.Size(DataTables.GetInt(79), DataTables.GetInt(27))
        Me.EnableCheckBox1.TabIndex = DataTables.GetInt(94)
        Me.EnableCheckBox1.Text = StringTable.sus(57218)
        Me.EnableCheckBox1.UseVisualStyleBackColor = True
        '
        'OptionLabel1
        '
        Me.OptionLabel1.AutoSize = True
        Me.OptionLabel1.Location = New System.Drawing.Point(DataTables.GetInt(66), DataTables.GetInt(41))
        Me.OptionLabel1.Name = StringTable.sus(57338)
        Me.OptionLabel1.Size = New System.Drawing.Size(DataTables.GetInt(62), DataTables.GetInt(25))
        Me.OptionLabel1.TabIndex = DataTables.GetInt(99)
        Me.OptionLabel1.Text = StringTable.sus(57330)
        '
        'OptionTextBox1
        '
        Me.OptionTextBox1.Location = New System.Drawing.Point(DataTables.GetInt(186), DataTables.GetInt(218))
        Me.OptionTextBox1.Name = StringTable.sus(57299)
        Me.OptionTextBox1.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox1.TabIndex = DataTables.GetInt(162)
        '
        'OptionLabel2
        '
        Me.OptionLabel2.AutoSize = True
        Me.OptionLabel2.Location = New System.Drawing.Point(DataTables.GetInt(34), DataTables.GetInt(219))
        Me.OptionLabel2.Name = StringTable.sus(57138)
        Me.OptionLabel2.Size = New System.Drawing.Size(DataTables.GetInt(220), DataTables.GetInt(25))
        Me.OptionLabel2.TabIndex = DataTables.GetInt(107)
        Me.OptionLabel2.Text = StringTable.sus(56888)
        '
        'OptionTextBox2
        '
        Me.OptionTextBox2.Location = New System.Drawing.Point(DataTables.GetInt(186), DataTables.GetInt(221))
        Me.OptionTextBox2.Name = StringTable.sus(56942)
        Me.OptionTextBox2.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox2.TabIndex = DataTables.GetInt(135)
        '
        'OptionLabel3
        '
        Me.OptionLabel3.AutoSize = True
        Me.OptionLabel3.Location = New System.Drawing.Point(DataTables.GetInt(44), DataTables.GetInt(222))
        Me.OptionLabel3.Name = StringTable.sus(56737)
        Me.OptionLabel3.Size = New System.Drawing.Size(DataTables.GetInt(68), DataTables.GetInt(25))
        Me.OptionLabel3.TabIndex = DataTables.GetInt(158)
        Me.OptionLabel3.Text = StringTable.sus(56707)
        '
        'OptionTextBox3
        '
        Me.OptionTextBox3.Location = New System.Drawing.Point(DataTables.GetInt(206), DataTables.GetInt(218))
        Me.OptionTextBox3.Name = StringTable.sus(56691)
        Me.OptionTextBox3.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox3.TabIndex = DataTables.GetInt(223)
        '
        'OptionTextBox4
        '
        Me.OptionTextBox4.Location = New System.Drawing.Point(DataTables.GetInt(204), DataTables.GetInt(218))
        Me.OptionTextBox4.Name = StringTable.sus(56493)
        Me.OptionTextBox4.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox4.TabIndex = DataTables.GetInt(224)
        '
        'OptionTextBox5
        '
        Me.OptionTextBox5.Location = New System.Drawing.Point(DataTables.GetInt(201), DataTables.GetInt(218))
        Me.OptionTextBox5.Name = StringTable.sus(56451)
        Me.OptionTextBox5.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox5.TabIndex = DataTables.GetInt(129)
        '
        'OptionLabel4
        '
        Me.OptionLabel4.AutoSize = True
        Me.OptionLabel4.Location = New System.Drawing.Point(DataTables.GetInt(134), DataTables.GetInt(219))
        Me.OptionLabel4.Name = StringTable.sus(56546)
        Me.OptionLabel4.Size = New System.Drawing.Size(DataTables.GetInt(225), DataTables.GetInt(25))
        Me.OptionLabel4.TabIndex = DataTables.GetInt(132)
        Me.OptionLabel4.Text = StringTable.sus(56566)
        '
        'OptionLabel5
        '
        Me.OptionLabel5.AutoSize = True
        Me.OptionLabel5.Location = New System.Drawing.Point(DataTables.GetInt(226), DataTables.GetInt(222))
        Me.OptionLabel5.Name = StringTable.sus(56534)
        Me.OptionLabel5.Size = New System.Drawing.Size(DataTables.GetInt(137), DataTables.GetInt(25))
        Me.OptionLabel5.TabIndex = DataTables.GetInt(227)
        Me.OptionLabel5.Text = StringTable.sus(56374)
        '
        'OptionTextBox6
        '
        Me.OptionTextBox6.Location = New System.Drawing.Point(DataTables.GetInt(206), DataTables.GetInt(228))
        Me.OptionTextBox6.Name = StringTable.sus(56336)
        Me.OptionTextBox6.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox6.TabIndex = DataTables.GetInt(229)
        '
        'OptionTextBox7
        '
        Me.OptionTextBox7.Location = New System.Drawing.Point(DataTables.GetInt(204), DataTables.GetInt(228))
        Me.OptionTextBox7.Name = StringTable.sus(56435)
        Me.OptionTextBox7.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox7.TabIndex = DataTables.GetInt(230)
        '
        'OptionTextBox8
        '
        Me.OptionTextBox8.Location = New System.Drawing.Point(DataTables.GetInt(231), DataTables.GetInt(228))
        Me.OptionTextBox8.Name = StringTable.sus(56402)
        Me.OptionTextBox8.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox8.TabIndex = DataTables.GetInt(157)
        '
        'OptionTextBox9
        '
        Me.OptionTextBox9.Enabled = False
        Me.OptionTextBox9.Location = New System.Drawing.Point(DataTables.GetInt(232), DataTables.GetInt(233))
        Me.OptionTextBox9.Name = StringTable.sus(56242)
        Me.OptionTextBox9.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.OptionTextBox9.TabIndex = DataTables.GetInt(234)
        Me.OptionTextBox9.Text = StringTable.sus(56295)
        '
        'OptionLabel6
        '
        Me.OptionLabel6.AutoSize = True
        Me.OptionLabel6.Location = New System.Drawing.Point(DataTables.GetInt(29), DataTables.GetInt(235))
        Me.OptionLabel6.Name = StringTable.sus(56266)
        Me.OptionLabel6.Size = New System.Drawing.Size(DataTables.GetInt(225), DataTables.GetInt(25))
        Me.OptionLabel6.TabIndex = DataTables.GetInt(236)
        Me.OptionLabel6.Text = StringTable.sus(56167)
        '
        'EnableCheckBox2
        '
        Me.EnableCheckBox2.AutoSize = True
        Me.EnableCheckBox2.Enabled = False
        Me.EnableCheckBox2.Location = New System.Drawing.Point(DataTables.GetInt(46), DataTables.GetInt(237))
        Me.EnableCheckBox2.Name = StringTable.sus(55886)
        Me.EnableCheckBox2.Size = New System.Drawing.Size(DataTables.GetInt(238), DataTables.GetInt(27))
        Me.EnableCheckBox2.TabIndex = DataTables.GetInt(239)
        Me.EnableCheckBox2.Text = StringTable.sus(55731)
        Me.EnableCheckBox2.UseVisualStyleBackColor = True
        '
        'ScaleTextBox
        '
        Me.ScaleTextBox.Enabled = False
        Me.ScaleTextBox.Location = New System.Drawing.Point(DataTables.GetInt(195), DataTables.GetInt(240))
        Me.ScaleTextBox.Name = StringTable.sus(55555)
        Me.ScaleTextBox.Size = New System.Drawing.Size(DataTables.GetInt(44), DataTables.GetInt(16))
        Me.ScaleTextBox.TabIndex = DataTables.GetInt(241)
        Me.ScaleTextBox.Text = StringTable.sus(56295)
        '
        'ScaleLabel
        '
        Me.ScaleLabel.AutoSize = True
        Me.ScaleLabel.Location = New System.Drawing.Point(DataTables.GetInt(28), DataTables.GetInt(242))
        Me.ScaleLabel.Name = StringTable.sus(55627)
        Me.ScaleLabel.Size = New System.Drawing.Size(DataTables.GetInt(79), DataTables.GetInt(25))
        Me.ScaleLabel.TabIndex = DataTables.GetInt(243)
        Me.ScaleLabel.Text = StringTable.sus(55467)
        '
        'EnableCheckBox3
        '
        Me.EnableCheckBox3.AutoSize = True
        Me.EnableCheckBox3.Location = New System.Drawing.Point(DataTables.GetInt(244), DataTables.GetInt(30))
        Me.EnableCheckBox3.Name = StringTable.sus(55474)
        Me.EnableCheckBox3.Size = New System.Drawing.Size(DataTables.GetInt(191), DataTables.GetInt(27))
        Me.EnableCheckBox3.TabIndex = DataTables.GetInt(245)
        Me.EnableCheckBox3.Text = StringTable.sus(55551)
        Me.EnableCheckBox3.UseVisualStyleBackColor = True
        '
        'EnableCheckBox4
        '
        Me.EnableCheckBox4.AutoSize = True
        Me.EnableCheckBox4.Location = New System.Drawing.Point(DataTables.GetInt(219), DataTables.GetInt(30))
        Me.EnableCheckBox4.Name = StringTable.sus(55536)
        Me.EnableCheckBox4.Size = New System.Drawing.Size(DataTables.GetInt(59), DataTables.GetInt(27))
        Me.EnableCheckBox4.TabIndex = DataTables.GetInt(246)
        Me.EnableCheckBox4.Text = StringTable.sus(55512)
        Me.EnableCheckBox4.UseVisualStyleBackColor = True
        '
        'OffsetTextBox
        '
        Me.OffsetTextBox.Location = New System.Drawing.Point(DataTables.GetInt(117), DataTables.GetInt(110))
        Me.OffsetTextBox.Name = StringTable.sus(55308)
        Me.OffsetTextBox.Size = New System.Drawing.Size(DataTables.GetInt(82), DataTables.GetInt(16))
        Me.OffsetTextBox.TabIndex = DataTables.GetInt(247)
        '
        'OffsetLabel1
        '
        Me.OffsetLabel1.AutoSize = True
        Me.OffsetLabel1.Location = New System.Drawing.Point(DataTables.GetInt(29), DataTables.GetInt(39))
        Me.OffsetLabel1.Name = StringTable.sus(55396)
        Me.OffsetLabel1.Size = New System.Drawing.Size(DataTables.GetInt(248), DataTables.GetInt(25))
        Me.OffsetLabel1.TabIndex = DataTables.GetInt(249)
        Me.OffsetLabel1.Text = StringTable.sus(55368)
        '
        'OffsetLabel2
        '
        Me.OffsetLabel2.AutoSize = True
        Me.OffsetLabel2.Location = New System.Drawing.Point(DataTables.GetInt(66), DataTables.GetInt(220))
        Me.OffsetLabel2.Name = StringTable.sus(55175)
        Me.OffsetLabel2.Size = New System.Drawing.Size(DataTables.GetInt(250), DataTables.GetInt(25))
        Me.OffsetLabel2.TabIndex = DataTables.GetInt(251)
        Me.OffsetLabel2.Text = StringTable.sus(55199)
        '
        'OffsetTextBox2
        '
        Me.OffsetTextBox2.Location = New System.Drawing.Point(DataTables.GetInt(117), DataTables.GetInt(212))
        Me.OffsetTextBox2.Name = StringTable.sus(55241)
        Me.OffsetTextBox2.Size = New System.Drawing.Size(DataTables.GetInt(82), DataTables.GetInt(16))
        Me.OffsetTextBox2.TabIndex = DataTables.GetInt(127)
        '
        'MorphForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(DataTables.GetFloat(1), DataTables.GetFloat(2))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(DataTables.GetInt(252), DataTables.GetInt(253))
        Me.Controls.Add(Me.OffsetLabel2)
        Me.Controls.Add(Me.OffsetTextBox2)
        Me.Controls.Add(Me.OffsetLabel1)
        Me.Controls.Add(Me.OffsetTextBox)
        Me.Controls.Add(Me.EnableCheckBox4)
        Me.Controls.Add(Me.EnableCheckBox3)
        Me.Controls.Add(Me.ScaleTextBox)
        Me.Controls.Add(Me.ScaleLabel)
        Me.Controls.Add(Me.EnableCheckBox2)
        Me.Controls.Add(Me.OptionTextBox9)
        Me.Controls.Add(Me.OptionLabel6)
        Me.Controls.Add(Me.OptionLabel5)
        Me.Controls.Add(Me.OptionTextBox6)
        Me.Controls.Add(Me.OptionTextBox7)
        Me.Controls.Add(Me.OptionTextBox8)
        Me.Controls.Add(Me.OptionTextBox3)
        Me.Controls.Add(Me.OptionTextBox4)
        Me.Controls.Add(Me.OptionTextBox5)
        Me.Controls.Add(Me.OptionLabel4)
        Me.Controls.Add(Me.OptionTextBox2)
        Me.Controls.Add(Me.OptionLabel3)
        Me.Controls.Add(Me.OptionTextBox1)
        Me.Controls.Add(Me.OptionLabel2)
        Me.Controls.Add(Me.OptionLabel1)
        Me.Controls.Add(Me.EnableCheckBox1)
        Me.Controls.Add(Me.UnitLabel5)
        Me.Controls.Add(Me.UnitLabel4)
        Me.Controls.Add(Me.UnitLabel3)
        Me.Controls.Add(Me.UnitLabel2)
        Me.Controls.Add(Me.ValueTextBox7)
        Me.Controls.Add(Me.ValueTextBox8)
        Me.Controls.Add(Me.ValueTextBox9)
        Me.Controls.Add(Me.UnitLabel1)
        Me.Controls.Add(Me.ValueTextBox6)
        Me.Controls.Add(Me.ValueTextBox5)
        Me.Controls.Add(Me.ValueTextBox4)
        Me.Controls.Add(Me.ValueTextBox3)
        Me.Controls.Add(Me.ValueLabel3)
        Me.Controls.Add(Me.ValueTextBox2)
        Me.Controls.Add(Me.ValueLabel2)
        Me.Controls.Add(Me.ValueTextBox1)
        Me.Controls.Add(Me.ValueLabel1)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.NameTextBox)
        Me.Name = StringTable.sus(55254)
        Me.Text = StringTable.sus(55254)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ValueLabel1 As System.Windows.Forms.Label
    Friend WithEvents ValueTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ValueLabel2 As System.Windows.Forms.Label
    Friend WithEvents ValueTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ValueLabel3 As System.Windows.Forms.Label
    Friend WithEvents ValueTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ValueTextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents UnitLabel1 As System.Windows.Forms.Label
    Friend WithEvents UnitLabel2 As System.Windows.Forms.Label
    Friend WithEvents UnitLabel3 As System.Windows.Forms.Label
    Friend WithEvents UnitLabel4 As System.Windows.Forms.Label
    Friend WithEvents UnitLabel5 As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents OptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents OptionTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents OptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents OptionTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents OptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents OptionTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents OptionTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents OptionTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents OptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents OptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents OptionTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents OptionTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents OptionTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents OptionTextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents OptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ScaleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScaleLabel As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents OffsetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OffsetLabel1 As System.Windows.Forms.Label
    Friend WithEvents OffsetLabel2 As System.Windows.Forms.Label
    Friend WithEvents OffsetTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents EnableCheckBox4 As System.Windows.Forms.CheckBox
End Class
