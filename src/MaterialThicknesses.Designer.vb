<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MaterialThicknesses
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'Bunları Kod Düzenleyicisini kullanarak değiştirmeyin.
    Private Sub InitializeComponent()
        Me.ThicknessBox1 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel2 = New System.Windows.Forms.Label()
        Me.ThicknessBox3 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel4 = New System.Windows.Forms.Label()
        Me.ThicknessBox5 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel6 = New System.Windows.Forms.Label()
        Me.ThicknessBox7 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel8 = New System.Windows.Forms.Label()
        Me.ThicknessBox9 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel10 = New System.Windows.Forms.Label()
        Me.ThicknessBox11 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel12 = New System.Windows.Forms.Label()
        Me.ThicknessLabel13 = New System.Windows.Forms.Label()
        Me.ThicknessBox14 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel15 = New System.Windows.Forms.Label()
        Me.ThicknessLabel16 = New System.Windows.Forms.Label()
        Me.ThicknessBox17 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel18 = New System.Windows.Forms.Label()
        Me.ThicknessBox19 = New System.Windows.Forms.TextBox()
        Me.ThicknessBox20 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel21 = New System.Windows.Forms.Label()
        Me.ThicknessBox22 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel23 = New System.Windows.Forms.Label()
        Me.ThicknessBox24 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel25 = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ThicknessLabel27 = New System.Windows.Forms.Label()
        Me.ThicknessBox28 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel29 = New System.Windows.Forms.Label()
        Me.ThicknessBox30 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel31 = New System.Windows.Forms.Label()
        Me.ThicknessBox32 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel33 = New System.Windows.Forms.Label()
        Me.ThicknessLabel34 = New System.Windows.Forms.Label()
        Me.ThicknessBox35 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel36 = New System.Windows.Forms.Label()
        Me.ThicknessLabel37 = New System.Windows.Forms.Label()
        Me.ThicknessBox38 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel39 = New System.Windows.Forms.Label()
        Me.ThicknessBox40 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel41 = New System.Windows.Forms.Label()
        Me.ThicknessLabel42 = New System.Windows.Forms.Label()
        Me.ThicknessBox43 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel44 = New System.Windows.Forms.Label()
        Me.ThicknessBox45 = New System.Windows.Forms.TextBox()
        Me.ThicknessLabel46 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ThicknessBox1
        '
        Me.ThicknessBox1.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(469))
        Me.ThicknessBox1.Name = "ThicknessBox1"
        Me.ThicknessBox1.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox1.TabIndex = DataTables.GetInt(94)
        '
        'ThicknessLabel2
        '
        Me.ThicknessLabel2.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel2.Location = New System.Drawing.Point(DataTables.GetInt(42), DataTables.GetInt(470))
        Me.ThicknessLabel2.Name = "ThicknessLabel2"
        Me.ThicknessLabel2.Size = New System.Drawing.Size(DataTables.GetInt(344), DataTables.GetInt(25))
        Me.ThicknessLabel2.TabIndex = DataTables.GetInt(92)
        Me.ThicknessLabel2.Text = ""
        '
        'ThicknessBox3
        '
        Me.ThicknessBox3.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(380))
        Me.ThicknessBox3.Name = "ThicknessBox3"
        Me.ThicknessBox3.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox3.TabIndex = DataTables.GetInt(87)
        '
        'ThicknessLabel4
        '
        Me.ThicknessLabel4.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel4.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(376))
        Me.ThicknessLabel4.Name = "ThicknessLabel4"
        Me.ThicknessLabel4.Size = New System.Drawing.Size(DataTables.GetInt(471), DataTables.GetInt(25))
        Me.ThicknessLabel4.TabIndex = DataTables.GetInt(197)
        Me.ThicknessLabel4.Text = ""
        '
        'ThicknessBox5
        '
        Me.ThicknessBox5.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(348))
        Me.ThicknessBox5.Name = "ThicknessBox5"
        Me.ThicknessBox5.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox5.TabIndex = DataTables.GetInt(84)
        '
        'ThicknessLabel6
        '
        Me.ThicknessLabel6.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel6.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(351))
        Me.ThicknessLabel6.Name = "ThicknessLabel6"
        Me.ThicknessLabel6.Size = New System.Drawing.Size(DataTables.GetInt(121), DataTables.GetInt(25))
        Me.ThicknessLabel6.TabIndex = DataTables.GetInt(200)
        Me.ThicknessLabel6.Text = ""
        '
        'ThicknessBox7
        '
        Me.ThicknessBox7.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(472))
        Me.ThicknessBox7.Name = "ThicknessBox7"
        Me.ThicknessBox7.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox7.TabIndex = DataTables.GetInt(80)
        '
        'ThicknessLabel8
        '
        Me.ThicknessLabel8.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel8.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(143))
        Me.ThicknessLabel8.Name = "ThicknessLabel8"
        Me.ThicknessLabel8.Size = New System.Drawing.Size(DataTables.GetInt(110), DataTables.GetInt(25))
        Me.ThicknessLabel8.TabIndex = DataTables.GetInt(190)
        Me.ThicknessLabel8.Text = ""
        '
        'ThicknessBox9
        '
        Me.ThicknessBox9.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(406))
        Me.ThicknessBox9.Name = "ThicknessBox9"
        Me.ThicknessBox9.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox9.TabIndex = DataTables.GetInt(89)
        '
        'ThicknessLabel10
        '
        Me.ThicknessLabel10.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel10.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(301))
        Me.ThicknessLabel10.Name = "ThicknessLabel10"
        Me.ThicknessLabel10.Size = New System.Drawing.Size(DataTables.GetInt(337), DataTables.GetInt(25))
        Me.ThicknessLabel10.TabIndex = DataTables.GetInt(194)
        Me.ThicknessLabel10.Text = ""
        '
        'ThicknessBox11
        '
        Me.ThicknessBox11.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(392))
        Me.ThicknessBox11.Name = "ThicknessBox11"
        Me.ThicknessBox11.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox11.TabIndex = DataTables.GetInt(118)
        '
        'ThicknessLabel12
        '
        Me.ThicknessLabel12.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel12.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(454))
        Me.ThicknessLabel12.Name = "ThicknessLabel12"
        Me.ThicknessLabel12.Size = New System.Drawing.Size(DataTables.GetInt(59), DataTables.GetInt(25))
        Me.ThicknessLabel12.TabIndex = DataTables.GetInt(188)
        Me.ThicknessLabel12.Text = ""
        '
        'ThicknessLabel13
        '
        Me.ThicknessLabel13.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel13.Font = New System.Drawing.Font("", DataTables.GetFloat(4), CType(DataTables.GetInt(0), System.Drawing.FontStyle), CType(DataTables.GetInt(1), System.Drawing.GraphicsUnit), CType(DataTables.GetInt(0), Byte))
        Me.ThicknessLabel13.Location = New System.Drawing.Point(DataTables.GetInt(30), DataTables.GetInt(23))
        Me.ThicknessLabel13.Name = "ThicknessLabel13"
        Me.ThicknessLabel13.Size = New System.Drawing.Size(DataTables.GetInt(117), DataTables.GetInt(41))
        Me.ThicknessLabel13.TabIndex = DataTables.GetInt(185)
        Me.ThicknessLabel13.Text = ""
        '
        'ThicknessBox14
        '
        Me.ThicknessBox14.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(125))
        Me.ThicknessBox14.Name = "ThicknessBox14"
        Me.ThicknessBox14.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox14.TabIndex = DataTables.GetInt(205)
        '
        'ThicknessLabel15
        '
        Me.ThicknessLabel15.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel15.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(372))
        Me.ThicknessLabel15.Name = "ThicknessLabel15"
        Me.ThicknessLabel15.Size = New System.Drawing.Size(DataTables.GetInt(49), DataTables.GetInt(25))
        Me.ThicknessLabel15.TabIndex = DataTables.GetInt(182)
        Me.ThicknessLabel15.Text = ""
        '
        'ThicknessLabel16
        '
        Me.ThicknessLabel16.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel16.Location = New System.Drawing.Point(DataTables.GetInt(42), DataTables.GetInt(69))
        Me.ThicknessLabel16.Name = "ThicknessLabel16"
        Me.ThicknessLabel16.Size = New System.Drawing.Size(DataTables.GetInt(330), DataTables.GetInt(25))
        Me.ThicknessLabel16.TabIndex = DataTables.GetInt(178)
        Me.ThicknessLabel16.Text = ""
        '
        'ThicknessBox17
        '
        Me.ThicknessBox17.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(134))
        Me.ThicknessBox17.Name = "ThicknessBox17"
        Me.ThicknessBox17.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox17.TabIndex = DataTables.GetInt(208)
        '
        'ThicknessLabel18
        '
        Me.ThicknessLabel18.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel18.Location = New System.Drawing.Point(DataTables.GetInt(42), DataTables.GetInt(300))
        Me.ThicknessLabel18.Name = "ThicknessLabel18"
        Me.ThicknessLabel18.Size = New System.Drawing.Size(DataTables.GetInt(18), DataTables.GetInt(25))
        Me.ThicknessLabel18.TabIndex = DataTables.GetInt(179)
        Me.ThicknessLabel18.Text = ""
        '
        'ThicknessBox19
        '
        Me.ThicknessBox19.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(424))
        Me.ThicknessBox19.Name = "ThicknessBox19"
        Me.ThicknessBox19.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox19.TabIndex = DataTables.GetInt(207)
        '
        'ThicknessBox20
        '
        Me.ThicknessBox20.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(59))
        Me.ThicknessBox20.Name = "ThicknessBox20"
        Me.ThicknessBox20.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox20.TabIndex = DataTables.GetInt(425)
        '
        'ThicknessLabel21
        '
        Me.ThicknessLabel21.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel21.Location = New System.Drawing.Point(DataTables.GetInt(42), DataTables.GetInt(210))
        Me.ThicknessLabel21.Name = "ThicknessLabel21"
        Me.ThicknessLabel21.Size = New System.Drawing.Size(DataTables.GetInt(49), DataTables.GetInt(25))
        Me.ThicknessLabel21.TabIndex = DataTables.GetInt(421)
        Me.ThicknessLabel21.Text = ""
        '
        'ThicknessBox22
        '
        Me.ThicknessBox22.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(440))
        Me.ThicknessBox22.Name = "ThicknessBox22"
        Me.ThicknessBox22.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox22.TabIndex = DataTables.GetInt(211)
        '
        'ThicknessLabel23
        '
        Me.ThicknessLabel23.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel23.Location = New System.Drawing.Point(DataTables.GetInt(42), DataTables.GetInt(473))
        Me.ThicknessLabel23.Name = "ThicknessLabel23"
        Me.ThicknessLabel23.Size = New System.Drawing.Size(DataTables.GetInt(58), DataTables.GetInt(25))
        Me.ThicknessLabel23.TabIndex = DataTables.GetInt(420)
        Me.ThicknessLabel23.Text = ""
        '
        'ThicknessBox24
        '
        Me.ThicknessBox24.Location = New System.Drawing.Point(DataTables.GetInt(440), DataTables.GetInt(452))
        Me.ThicknessBox24.Name = "ThicknessBox24"
        Me.ThicknessBox24.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox24.TabIndex = DataTables.GetInt(203)
        '
        'ThicknessLabel25
        '
        Me.ThicknessLabel25.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel25.Location = New System.Drawing.Point(DataTables.GetInt(41), DataTables.GetInt(443))
        Me.ThicknessLabel25.Name = "ThicknessLabel25"
        Me.ThicknessLabel25.Size = New System.Drawing.Size(DataTables.GetInt(50), DataTables.GetInt(25))
        Me.ThicknessLabel25.TabIndex = DataTables.GetInt(176)
        Me.ThicknessLabel25.Text = ""
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(DataTables.GetInt(322), DataTables.GetInt(474))
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(DataTables.GetInt(72), DataTables.GetInt(32))
        Me.SaveButton.TabIndex = DataTables.GetInt(224)
        Me.SaveButton.Text = ""
        Me.SaveButton.UseVisualStyleBackColor = DataTables.GetInt(2) <> 0
        '
        'ThicknessLabel27
        '
        Me.ThicknessLabel27.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel27.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(250))
        Me.ThicknessLabel27.Name = "ThicknessLabel27"
        Me.ThicknessLabel27.Size = New System.Drawing.Size(DataTables.GetInt(130), DataTables.GetInt(25))
        Me.ThicknessLabel27.TabIndex = DataTables.GetInt(243)
        Me.ThicknessLabel27.Text = ""
        Me.ThicknessLabel27.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox28
        '
        Me.ThicknessBox28.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(250))
        Me.ThicknessBox28.Name = "ThicknessBox28"
        Me.ThicknessBox28.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox28.TabIndex = DataTables.GetInt(239)
        '
        'ThicknessLabel29
        '
        Me.ThicknessLabel29.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel29.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(372))
        Me.ThicknessLabel29.Name = "ThicknessLabel29"
        Me.ThicknessLabel29.Size = New System.Drawing.Size(DataTables.GetInt(400), DataTables.GetInt(25))
        Me.ThicknessLabel29.TabIndex = DataTables.GetInt(234)
        Me.ThicknessLabel29.Text = ""
        Me.ThicknessLabel29.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox30
        '
        Me.ThicknessBox30.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(339))
        Me.ThicknessBox30.Name = "ThicknessBox30"
        Me.ThicknessBox30.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox30.TabIndex = DataTables.GetInt(236)
        '
        'ThicknessLabel31
        '
        Me.ThicknessLabel31.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel31.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(210))
        Me.ThicknessLabel31.Name = "ThicknessLabel31"
        Me.ThicknessLabel31.Size = New System.Drawing.Size(DataTables.GetInt(335), DataTables.GetInt(25))
        Me.ThicknessLabel31.TabIndex = DataTables.GetInt(227)
        Me.ThicknessLabel31.Text = ""
        Me.ThicknessLabel31.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox32
        '
        Me.ThicknessBox32.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(355))
        Me.ThicknessBox32.Name = "ThicknessBox32"
        Me.ThicknessBox32.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox32.TabIndex = DataTables.GetInt(229)
        '
        'ThicknessLabel33
        '
        Me.ThicknessLabel33.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel33.Font = New System.Drawing.Font("", DataTables.GetFloat(3), CType(DataTables.GetInt(0), System.Drawing.FontStyle), CType(DataTables.GetInt(1), System.Drawing.GraphicsUnit), CType(DataTables.GetInt(0), Byte))
        Me.ThicknessLabel33.Location = New System.Drawing.Point(DataTables.GetInt(262), DataTables.GetInt(426))
        Me.ThicknessLabel33.Name = "ThicknessLabel33"
        Me.ThicknessLabel33.Size = New System.Drawing.Size(DataTables.GetInt(115), DataTables.GetInt(16))
        Me.ThicknessLabel33.TabIndex = DataTables.GetInt(241)
        Me.ThicknessLabel33.Text = ""
        '
        'ThicknessLabel34
        '
        Me.ThicknessLabel34.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel34.Font = New System.Drawing.Font("", DataTables.GetFloat(3), CType(DataTables.GetInt(0), System.Drawing.FontStyle), CType(DataTables.GetInt(1), System.Drawing.GraphicsUnit), CType(DataTables.GetInt(0), Byte))
        Me.ThicknessLabel34.Location = New System.Drawing.Point(DataTables.GetInt(373), DataTables.GetInt(426))
        Me.ThicknessLabel34.Name = "ThicknessLabel34"
        Me.ThicknessLabel34.Size = New System.Drawing.Size(DataTables.GetInt(476), DataTables.GetInt(16))
        Me.ThicknessLabel34.TabIndex = DataTables.GetInt(245)
        Me.ThicknessLabel34.Text = ""
        '
        'ThicknessBox35
        '
        Me.ThicknessBox35.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(59))
        Me.ThicknessBox35.Name = "ThicknessBox35"
        Me.ThicknessBox35.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox35.TabIndex = DataTables.GetInt(157)
        '
        'ThicknessLabel36
        '
        Me.ThicknessLabel36.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel36.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(445))
        Me.ThicknessLabel36.Name = "ThicknessLabel36"
        Me.ThicknessLabel36.Size = New System.Drawing.Size(DataTables.GetInt(265), DataTables.GetInt(25))
        Me.ThicknessLabel36.TabIndex = DataTables.GetInt(230)
        Me.ThicknessLabel36.Text = ""
        Me.ThicknessLabel36.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessLabel37
        '
        Me.ThicknessLabel37.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel37.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(477))
        Me.ThicknessLabel37.Name = "ThicknessLabel37"
        Me.ThicknessLabel37.Size = New System.Drawing.Size(DataTables.GetInt(478), DataTables.GetInt(25))
        Me.ThicknessLabel37.TabIndex = DataTables.GetInt(247)
        Me.ThicknessLabel37.Text = ""
        Me.ThicknessLabel37.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox38
        '
        Me.ThicknessBox38.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(478))
        Me.ThicknessBox38.Name = "ThicknessBox38"
        Me.ThicknessBox38.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox38.TabIndex = DataTables.GetInt(246)
        '
        'ThicknessLabel39
        '
        Me.ThicknessLabel39.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel39.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(297))
        Me.ThicknessLabel39.Name = "ThicknessLabel39"
        Me.ThicknessLabel39.Size = New System.Drawing.Size(DataTables.GetInt(479), DataTables.GetInt(25))
        Me.ThicknessLabel39.TabIndex = DataTables.GetInt(127)
        Me.ThicknessLabel39.Text = ""
        Me.ThicknessLabel39.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox40
        '
        Me.ThicknessBox40.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(292))
        Me.ThicknessBox40.Name = "ThicknessBox40"
        Me.ThicknessBox40.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox40.TabIndex = DataTables.GetInt(249)
        '
        'ThicknessLabel41
        '
        Me.ThicknessLabel41.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel41.Font = New System.Drawing.Font("", DataTables.GetFloat(3), CType(DataTables.GetInt(0), System.Drawing.FontStyle), CType(DataTables.GetInt(1), System.Drawing.GraphicsUnit), CType(DataTables.GetInt(0), Byte))
        Me.ThicknessLabel41.Location = New System.Drawing.Point(DataTables.GetInt(267), DataTables.GetInt(399))
        Me.ThicknessLabel41.Name = "ThicknessLabel41"
        Me.ThicknessLabel41.Size = New System.Drawing.Size(DataTables.GetInt(330), DataTables.GetInt(16))
        Me.ThicknessLabel41.TabIndex = DataTables.GetInt(251)
        Me.ThicknessLabel41.Text = ""
        '
        'ThicknessLabel42
        '
        Me.ThicknessLabel42.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel42.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(145))
        Me.ThicknessLabel42.Name = "ThicknessLabel42"
        Me.ThicknessLabel42.Size = New System.Drawing.Size(DataTables.GetInt(177), DataTables.GetInt(25))
        Me.ThicknessLabel42.TabIndex = DataTables.GetInt(124)
        Me.ThicknessLabel42.Text = ""
        Me.ThicknessLabel42.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox43
        '
        Me.ThicknessBox43.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(480))
        Me.ThicknessBox43.Name = "ThicknessBox43"
        Me.ThicknessBox43.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox43.TabIndex = DataTables.GetInt(126)
        '
        'ThicknessLabel44
        '
        Me.ThicknessLabel44.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel44.Location = New System.Drawing.Point(DataTables.GetInt(475), DataTables.GetInt(240))
        Me.ThicknessLabel44.Name = "ThicknessLabel44"
        Me.ThicknessLabel44.Size = New System.Drawing.Size(DataTables.GetInt(161), DataTables.GetInt(25))
        Me.ThicknessLabel44.TabIndex = DataTables.GetInt(114)
        Me.ThicknessLabel44.Text = ""
        Me.ThicknessLabel44.TextAlign = CType(DataTables.GetInt(5), System.Drawing.ContentAlignment)
        '
        'ThicknessBox45
        '
        Me.ThicknessBox45.Location = New System.Drawing.Point(DataTables.GetInt(302), DataTables.GetInt(481))
        Me.ThicknessBox45.Name = "ThicknessBox45"
        Me.ThicknessBox45.Size = New System.Drawing.Size(DataTables.GetInt(264), DataTables.GetInt(16))
        Me.ThicknessBox45.TabIndex = DataTables.GetInt(116)
        '
        'ThicknessLabel46
        '
        Me.ThicknessLabel46.AutoSize = DataTables.GetInt(2) <> 0
        Me.ThicknessLabel46.Font = New System.Drawing.Font("", DataTables.GetFloat(3), CType(DataTables.GetInt(0), System.Drawing.FontStyle), CType(DataTables.GetInt(1), System.Drawing.GraphicsUnit), CType(DataTables.GetInt(0), Byte))
        Me.ThicknessLabel46.Location = New System.Drawing.Point(DataTables.GetInt(267), DataTables.GetInt(413))
        Me.ThicknessLabel46.Name = "ThicknessLabel46"
        Me.ThicknessLabel46.Size = New System.Drawing.Size(DataTables.GetInt(443), DataTables.GetInt(16))
        Me.ThicknessLabel46.TabIndex = DataTables.GetInt(482)
        Me.ThicknessLabel46.Text = ""
        '
        'MaterialThicknesses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(DataTables.GetFloat(1), DataTables.GetFloat(2))
        Me.AutoScaleMode = CType(DataTables.GetInt(2), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(DataTables.GetInt(483), DataTables.GetInt(484))
        Me.Controls.Add(Me.ThicknessLabel44)
        Me.Controls.Add(Me.ThicknessBox45)
        Me.Controls.Add(Me.ThicknessLabel46)
        Me.Controls.Add(Me.ThicknessLabel42)
        Me.Controls.Add(Me.ThicknessBox43)
        Me.Controls.Add(Me.ThicknessLabel41)
        Me.Controls.Add(Me.ThicknessLabel39)
        Me.Controls.Add(Me.ThicknessBox40)
        Me.Controls.Add(Me.ThicknessLabel37)
        Me.Controls.Add(Me.ThicknessBox38)
        Me.Controls.Add(Me.ThicknessLabel34)
        Me.Controls.Add(Me.ThicknessLabel33)
        Me.Controls.Add(Me.ThicknessLabel27)
        Me.Controls.Add(Me.ThicknessBox28)
        Me.Controls.Add(Me.ThicknessLabel29)
        Me.Controls.Add(Me.ThicknessBox30)
        Me.Controls.Add(Me.ThicknessLabel31)
        Me.Controls.Add(Me.ThicknessBox32)
        Me.Controls.Add(Me.ThicknessLabel36)
        Me.Controls.Add(Me.ThicknessBox35)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ThicknessBox1)
        Me.Controls.Add(Me.ThicknessLabel2)
        Me.Controls.Add(Me.ThicknessBox3)
        Me.Controls.Add(Me.ThicknessLabel4)
        Me.Controls.Add(Me.ThicknessBox5)
        Me.Controls.Add(Me.ThicknessLabel6)
        Me.Controls.Add(Me.ThicknessBox7)
        Me.Controls.Add(Me.ThicknessLabel8)
        Me.Controls.Add(Me.ThicknessBox9)
        Me.Controls.Add(Me.ThicknessLabel10)
        Me.Controls.Add(Me.ThicknessBox11)
        Me.Controls.Add(Me.ThicknessLabel12)
        Me.Controls.Add(Me.ThicknessLabel13)
        Me.Controls.Add(Me.ThicknessBox14)
        Me.Controls.Add(Me.ThicknessLabel15)
        Me.Controls.Add(Me.ThicknessLabel16)
        Me.Controls.Add(Me.ThicknessBox17)
        Me.Controls.Add(Me.ThicknessLabel18)
        Me.Controls.Add(Me.ThicknessBox19)
        Me.Controls.Add(Me.ThicknessBox20)
        Me.Controls.Add(Me.ThicknessLabel21)
        Me.Controls.Add(Me.ThicknessBox22)
        Me.Controls.Add(Me.ThicknessLabel23)
        Me.Controls.Add(Me.ThicknessBox24)
        Me.Controls.Add(Me.ThicknessLabel25)
        Me.Name = "MaterialThicknesses"
        Me.Text = "MaterialThicknesses"
        Me.ResumeLayout(DataTables.GetInt(0) <> 0)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ThicknessBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel2 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel4 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel6 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel8 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox9 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel10 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel12 As System.Windows.Forms.Label
    Friend WithEvents ThicknessLabel13 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox14 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel15 As System.Windows.Forms.Label
    Friend WithEvents ThicknessLabel16 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox17 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel18 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox19 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessBox20 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel21 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel23 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox24 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel25 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ThicknessLabel27 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox28 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel29 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox30 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel31 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox32 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel33 As System.Windows.Forms.Label
    Friend WithEvents ThicknessLabel34 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox35 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel36 As System.Windows.Forms.Label
    Friend WithEvents ThicknessLabel37 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox38 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel39 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox40 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel41 As System.Windows.Forms.Label
    Friend WithEvents ThicknessLabel42 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox43 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel44 As System.Windows.Forms.Label
    Friend WithEvents ThicknessBox45 As System.Windows.Forms.TextBox
    Friend WithEvents ThicknessLabel46 As System.Windows.Forms.Label
End Class
