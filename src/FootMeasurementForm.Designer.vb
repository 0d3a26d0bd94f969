<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FootMeasurementForm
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Private Sub InitializeComponent()
        Me.ValueBox1 = New System.Windows.Forms.TextBox()
        Me.ValueBox2 = New System.Windows.Forms.TextBox()
        Me.ValueBox3 = New System.Windows.Forms.TextBox()
        Me.ValueBox4 = New System.Windows.Forms.TextBox()
        Me.ValueBox5 = New System.Windows.Forms.TextBox()
        Me.ValueBox6 = New System.Windows.Forms.TextBox()
        Me.ValueBox7 = New System.Windows.Forms.TextBox()
        Me.ValueBox8 = New System.Windows.Forms.TextBox()
        Me.ValueBox9 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel1 = New System.Windows.Forms.Label()
        Me.CaptionLabel2 = New System.Windows.Forms.Label()
        Me.CaptionLabel3 = New System.Windows.Forms.Label()
        Me.CaptionLabel4 = New System.Windows.Forms.Label()
        Me.CaptionLabel5 = New System.Windows.Forms.Label()
        Me.CaptionLabel6 = New System.Windows.Forms.Label()
        Me.CaptionLabel7 = New System.Windows.Forms.Label()
        Me.CaptionLabel8 = New System.Windows.Forms.Label()
        Me.CaptionLabel9 = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ValueBox10 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel10 = New System.Windows.Forms.Label()
        Me.ValueBox11 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel11 = New System.Windows.Forms.Label()
        Me.ValueBox12 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel12 = New System.Windows.Forms.Label()
        Me.ChoiceRadio1 = New System.Windows.Forms.RadioButton()
        Me.ChoiceRadio2 = New System.Windows.Forms.RadioButton()
        Me.ChoiceRadio3 = New System.Windows.Forms.RadioButton()
        Me.CaptionLabel13 = New System.Windows.Forms.Label()
        Me.ChoiceRadio4 = New System.Windows.Forms.RadioButton()
        Me.ValueBox13 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel14 = New System.Windows.Forms.Label()
        Me.ValueBox14 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel15 = New System.Windows.Forms.Label()
        Me.ValueBox15 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel16 = New System.Windows.Forms.Label()
        Me.ValueBox16 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel17 = New System.Windows.Forms.Label()
        Me.ValueBox17 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel18 = New System.Windows.Forms.Label()
        Me.ValueBox18 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel19 = New System.Windows.Forms.Label()
        Me.ValueBox19 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel20 = New System.Windows.Forms.Label()
        Me.ValueBox20 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel21 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.ValueBox1.Location = New System.Drawing.Point(DataTables.GetInt(435), DataTables.GetInt(10))
        Me.ValueBox1.Name = StringTable.sus(16230)
        Me.ValueBox1.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox1.TabIndex = DataTables.GetInt(83)
        Me.ValueBox2.Location = New System.Drawing.Point(DataTables.GetInt(345), DataTables.GetInt(265))
        Me.ValueBox2.Name = StringTable.sus(16203)
        Me.ValueBox2.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox2.TabIndex = DataTables.GetInt(149)
        Me.ValueBox3.Location = New System.Drawing.Point(DataTables.GetInt(345), DataTables.GetInt(163))
        Me.ValueBox3.Name = StringTable.sus(15935)
        Me.ValueBox3.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox3.TabIndex = DataTables.GetInt(430)
        Me.ValueBox4.Location = New System.Drawing.Point(DataTables.GetInt(345), DataTables.GetInt(55))
        Me.ValueBox4.Name = StringTable.sus(15888)
        Me.ValueBox4.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox4.TabIndex = DataTables.GetInt(358)
        Me.ValueBox5.Location = New System.Drawing.Point(DataTables.GetInt(345), DataTables.GetInt(10))
        Me.ValueBox5.Name = StringTable.sus(15969)
        Me.ValueBox5.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox5.TabIndex = DataTables.GetInt(163)
        Me.ValueBox6.Location = New System.Drawing.Point(DataTables.GetInt(351), DataTables.GetInt(62))
        Me.ValueBox6.Name = StringTable.sus(15986)
        Me.ValueBox6.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox6.TabIndex = DataTables.GetInt(266)
        Me.ValueBox7.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(52))
        Me.ValueBox7.Name = StringTable.sus(15779)
        Me.ValueBox7.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox7.TabIndex = DataTables.GetInt(330)
        Me.ValueBox8.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(8))
        Me.ValueBox8.Name = StringTable.sus(15730)
        Me.ValueBox8.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox8.TabIndex = DataTables.GetInt(343)
        Me.ValueBox9.Location = New System.Drawing.Point(DataTables.GetInt(351), DataTables.GetInt(8))
        Me.ValueBox9.Name = StringTable.sus(52168)
        Me.ValueBox9.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox9.TabIndex = DataTables.GetInt(262)
        Me.CaptionLabel1.AutoSize = True
        Me.CaptionLabel1.Location = New System.Drawing.Point(DataTables.GetInt(436), DataTables.GetInt(28))
        Me.CaptionLabel1.Name = StringTable.sus(52004)
        Me.CaptionLabel1.Size = New System.Drawing.Size(DataTables.GetInt(329), DataTables.GetInt(25))
        Me.CaptionLabel1.TabIndex = DataTables.GetInt(66)
        Me.CaptionLabel1.Text = StringTable.sus(52029)
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.Location = New System.Drawing.Point(DataTables.GetInt(437), DataTables.GetInt(291))
        Me.CaptionLabel2.Name = StringTable.sus(52036)
        Me.CaptionLabel2.Size = New System.Drawing.Size(DataTables.GetInt(39), DataTables.GetInt(25))
        Me.CaptionLabel2.TabIndex = DataTables.GetInt(62)
        Me.CaptionLabel2.Text = StringTable.sus(51892)
        Me.CaptionLabel3.AutoSize = True
        Me.CaptionLabel3.Location = New System.Drawing.Point(DataTables.GetInt(437), DataTables.GetInt(266))
        Me.CaptionLabel3.Name = StringTable.sus(49548)
        Me.CaptionLabel3.Size = New System.Drawing.Size(DataTables.GetInt(438), DataTables.GetInt(25))
        Me.CaptionLabel3.TabIndex = DataTables.GetInt(321)
        Me.CaptionLabel3.Text = StringTable.sus(49480)
        Me.CaptionLabel4.AutoSize = True
        Me.CaptionLabel4.Location = New System.Drawing.Point(DataTables.GetInt(437), DataTables.GetInt(58))
        Me.CaptionLabel4.Name = StringTable.sus(49395)
        Me.CaptionLabel4.Size = New System.Drawing.Size(DataTables.GetInt(122), DataTables.GetInt(25))
        Me.CaptionLabel4.TabIndex = DataTables.GetInt(336)
        Me.CaptionLabel4.Text = StringTable.sus(49347)
        Me.CaptionLabel5.AutoSize = True
        Me.CaptionLabel5.Location = New System.Drawing.Point(DataTables.GetInt(437), DataTables.GetInt(28))
        Me.CaptionLabel5.Name = StringTable.sus(57147)
        Me.CaptionLabel5.Size = New System.Drawing.Size(DataTables.GetInt(18), DataTables.GetInt(25))
        Me.CaptionLabel5.TabIndex = DataTables.GetInt(175)
        Me.CaptionLabel5.Text = StringTable.sus(57098)
        Me.CaptionLabel6.AutoSize = True
        Me.CaptionLabel6.Location = New System.Drawing.Point(DataTables.GetInt(439), DataTables.GetInt(163))
        Me.CaptionLabel6.Name = StringTable.sus(57194)
        Me.CaptionLabel6.Size = New System.Drawing.Size(DataTables.GetInt(321), DataTables.GetInt(25))
        Me.CaptionLabel6.TabIndex = DataTables.GetInt(18)
        Me.CaptionLabel6.Text = StringTable.sus(57161)
        Me.CaptionLabel7.AutoSize = True
        Me.CaptionLabel7.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(55))
        Me.CaptionLabel7.Name = StringTable.sus(56993)
        Me.CaptionLabel7.Size = New System.Drawing.Size(DataTables.GetInt(175), DataTables.GetInt(25))
        Me.CaptionLabel7.TabIndex = DataTables.GetInt(177)
        Me.CaptionLabel7.Text = StringTable.sus(56986)
        Me.CaptionLabel8.AutoSize = True
        Me.CaptionLabel8.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(10))
        Me.CaptionLabel8.Name = StringTable.sus(57079)
        Me.CaptionLabel8.Size = New System.Drawing.Size(DataTables.GetInt(160), DataTables.GetInt(25))
        Me.CaptionLabel8.TabIndex = DataTables.GetInt(120)
        Me.CaptionLabel8.Text = StringTable.sus(57052)
        Me.CaptionLabel9.AutoSize = True
        Me.CaptionLabel9.Location = New System.Drawing.Point(DataTables.GetInt(64), DataTables.GetInt(10))
        Me.CaptionLabel9.Name = StringTable.sus(56440)
        Me.CaptionLabel9.Size = New System.Drawing.Size(DataTables.GetInt(54), DataTables.GetInt(25))
        Me.CaptionLabel9.TabIndex = DataTables.GetInt(264)
        Me.CaptionLabel9.Text = StringTable.sus(56411)
        Me.SaveButton.Location = New System.Drawing.Point(DataTables.GetInt(366), DataTables.GetInt(440))
        Me.SaveButton.Name = StringTable.sus(56250)
        Me.SaveButton.Size = New System.Drawing.Size(DataTables.GetInt(72), DataTables.GetInt(32))
        Me.SaveButton.TabIndex = DataTables.GetInt(104)
        Me.SaveButton.Text = StringTable.sus(56290)
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.ValueBox10.Location = New System.Drawing.Point(DataTables.GetInt(351), DataTables.GetInt(39))
        Me.ValueBox10.Name = StringTable.sus(56293)
        Me.ValueBox10.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox10.TabIndex = DataTables.GetInt(358)
        Me.CaptionLabel10.AutoSize = True
        Me.CaptionLabel10.Location = New System.Drawing.Point(DataTables.GetInt(439), DataTables.GetInt(265))
        Me.CaptionLabel10.Name = StringTable.sus(56258)
        Me.CaptionLabel10.Size = New System.Drawing.Size(DataTables.GetInt(177), DataTables.GetInt(25))
        Me.CaptionLabel10.TabIndex = DataTables.GetInt(329)
        Me.CaptionLabel10.Text = StringTable.sus(56261)
        Me.ValueBox11.Location = New System.Drawing.Point(DataTables.GetInt(435), DataTables.GetInt(55))
        Me.ValueBox11.Name = StringTable.sus(56272)
        Me.ValueBox11.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox11.TabIndex = DataTables.GetInt(59)
        Me.CaptionLabel11.AutoSize = True
        Me.CaptionLabel11.Location = New System.Drawing.Point(DataTables.GetInt(441), DataTables.GetInt(58))
        Me.CaptionLabel11.Name = StringTable.sus(56097)
        Me.CaptionLabel11.Size = New System.Drawing.Size(DataTables.GetInt(442), DataTables.GetInt(25))
        Me.CaptionLabel11.TabIndex = DataTables.GetInt(111)
        Me.CaptionLabel11.Text = StringTable.sus(56078)
        Me.ValueBox12.Location = New System.Drawing.Point(DataTables.GetInt(351), DataTables.GetInt(52))
        Me.ValueBox12.Name = StringTable.sus(56094)
        Me.ValueBox12.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox12.TabIndex = DataTables.GetInt(443)
        Me.CaptionLabel12.AutoSize = True
        Me.CaptionLabel12.Location = New System.Drawing.Point(DataTables.GetInt(439), DataTables.GetInt(55))
        Me.CaptionLabel12.Name = StringTable.sus(56172)
        Me.CaptionLabel12.Size = New System.Drawing.Size(DataTables.GetInt(66), DataTables.GetInt(25))
        Me.CaptionLabel12.TabIndex = DataTables.GetInt(442)
        Me.CaptionLabel12.Text = StringTable.sus(56143)
        Me.ChoiceRadio1.AutoSize = True
        Me.ChoiceRadio1.Location = New System.Drawing.Point(DataTables.GetInt(444), DataTables.GetInt(71))
        Me.ChoiceRadio1.Name = StringTable.sus(55894)
        Me.ChoiceRadio1.Size = New System.Drawing.Size(DataTables.GetInt(40), DataTables.GetInt(27))
        Me.ChoiceRadio1.TabIndex = DataTables.GetInt(445)
        Me.ChoiceRadio1.TabStop = True
        Me.ChoiceRadio1.Text = StringTable.sus(55725)
        Me.ChoiceRadio1.UseVisualStyleBackColor = True
        Me.ChoiceRadio2.AutoSize = True
        Me.ChoiceRadio2.Location = New System.Drawing.Point(DataTables.GetInt(419), DataTables.GetInt(71))
        Me.ChoiceRadio2.Name = StringTable.sus(55713)
        Me.ChoiceRadio2.Size = New System.Drawing.Size(DataTables.GetInt(191), DataTables.GetInt(27))
        Me.ChoiceRadio2.TabIndex = DataTables.GetInt(91)
        Me.ChoiceRadio2.TabStop = True
        Me.ChoiceRadio2.Text = StringTable.sus(55590)
        Me.ChoiceRadio2.UseVisualStyleBackColor = True
        Me.ChoiceRadio3.AutoSize = True
        Me.ChoiceRadio3.Location = New System.Drawing.Point(DataTables.GetInt(295), DataTables.GetInt(71))
        Me.ChoiceRadio3.Name = StringTable.sus(55084)
        Me.ChoiceRadio3.Size = New System.Drawing.Size(DataTables.GetInt(164), DataTables.GetInt(27))
        Me.ChoiceRadio3.TabIndex = DataTables.GetInt(121)
        Me.ChoiceRadio3.TabStop = True
        Me.ChoiceRadio3.Text = StringTable.sus(55095)
        Me.ChoiceRadio3.UseVisualStyleBackColor = True
        Me.CaptionLabel13.AutoSize = True
        Me.CaptionLabel13.Location = New System.Drawing.Point(DataTables.GetInt(155), DataTables.GetInt(63))
        Me.CaptionLabel13.Name = StringTable.sus(55147)
        Me.CaptionLabel13.Size = New System.Drawing.Size(DataTables.GetInt(337), DataTables.GetInt(25))
        Me.CaptionLabel13.TabIndex = DataTables.GetInt(446)
        Me.CaptionLabel13.Text = StringTable.sus(55138)
        Me.ChoiceRadio4.AutoSize = True
        Me.ChoiceRadio4.Location = New System.Drawing.Point(DataTables.GetInt(192), DataTables.GetInt(71))
        Me.ChoiceRadio4.Name = StringTable.sus(55160)
        Me.ChoiceRadio4.Size = New System.Drawing.Size(DataTables.GetInt(56), DataTables.GetInt(27))
        Me.ChoiceRadio4.TabIndex = DataTables.GetInt(438)
        Me.ChoiceRadio4.TabStop = True
        Me.ChoiceRadio4.Text = StringTable.sus(55156)
        Me.ChoiceRadio4.UseVisualStyleBackColor = True
        Me.ValueBox13.Location = New System.Drawing.Point(DataTables.GetInt(447), DataTables.GetInt(448))
        Me.ValueBox13.Name = StringTable.sus(55113)
        Me.ValueBox13.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox13.TabIndex = DataTables.GetInt(39)
        Me.CaptionLabel14.AutoSize = True
        Me.CaptionLabel14.Location = New System.Drawing.Point(DataTables.GetInt(449), DataTables.GetInt(353))
        Me.CaptionLabel14.Name = StringTable.sus(55135)
        Me.CaptionLabel14.Size = New System.Drawing.Size(DataTables.GetInt(104), DataTables.GetInt(25))
        Me.CaptionLabel14.TabIndex = DataTables.GetInt(314)
        Me.CaptionLabel14.Text = StringTable.sus(54950)
        Me.ValueBox14.Location = New System.Drawing.Point(DataTables.GetInt(435), DataTables.GetInt(291))
        Me.ValueBox14.Name = StringTable.sus(54921)
        Me.ValueBox14.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox14.TabIndex = DataTables.GetInt(356)
        Me.CaptionLabel15.AutoSize = True
        Me.CaptionLabel15.Location = New System.Drawing.Point(DataTables.GetInt(441), DataTables.GetInt(17))
        Me.CaptionLabel15.Name = StringTable.sus(55023)
        Me.CaptionLabel15.Size = New System.Drawing.Size(DataTables.GetInt(83), DataTables.GetInt(25))
        Me.CaptionLabel15.TabIndex = DataTables.GetInt(172)
        Me.CaptionLabel15.Text = StringTable.sus(54852)
        Me.ValueBox15.Location = New System.Drawing.Point(DataTables.GetInt(435), DataTables.GetInt(266))
        Me.ValueBox15.Name = StringTable.sus(54579)
        Me.ValueBox15.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox15.TabIndex = DataTables.GetInt(265)
        Me.CaptionLabel16.AutoSize = True
        Me.CaptionLabel16.Location = New System.Drawing.Point(DataTables.GetInt(441), DataTables.GetInt(149))
        Me.CaptionLabel16.Name = StringTable.sus(60978)
        Me.CaptionLabel16.Size = New System.Drawing.Size(DataTables.GetInt(104), DataTables.GetInt(25))
        Me.CaptionLabel16.TabIndex = DataTables.GetInt(260)
        Me.CaptionLabel16.Text = StringTable.sus(60957)
        Me.ValueBox16.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(62))
        Me.ValueBox16.Name = StringTable.sus(61028)
        Me.ValueBox16.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox16.TabIndex = DataTables.GetInt(450)
        Me.CaptionLabel17.AutoSize = True
        Me.CaptionLabel17.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(163))
        Me.CaptionLabel17.Name = StringTable.sus(60995)
        Me.CaptionLabel17.Size = New System.Drawing.Size(DataTables.GetInt(177), DataTables.GetInt(25))
        Me.CaptionLabel17.TabIndex = DataTables.GetInt(291)
        Me.CaptionLabel17.Text = StringTable.sus(60838)
        Me.ValueBox17.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(220))
        Me.ValueBox17.Name = StringTable.sus(60802)
        Me.ValueBox17.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox17.TabIndex = DataTables.GetInt(17)
        Me.CaptionLabel18.AutoSize = True
        Me.CaptionLabel18.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(73))
        Me.CaptionLabel18.Name = StringTable.sus(58950)
        Me.CaptionLabel18.Size = New System.Drawing.Size(DataTables.GetInt(442), DataTables.GetInt(25))
        Me.CaptionLabel18.TabIndex = DataTables.GetInt(184)
        Me.CaptionLabel18.Text = StringTable.sus(58793)
        Me.ValueBox18.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(288))
        Me.ValueBox18.Name = StringTable.sus(58762)
        Me.ValueBox18.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox18.TabIndex = DataTables.GetInt(142)
        Me.CaptionLabel19.AutoSize = True
        Me.CaptionLabel19.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(448))
        Me.CaptionLabel19.Name = StringTable.sus(58876)
        Me.CaptionLabel19.Size = New System.Drawing.Size(DataTables.GetInt(443), DataTables.GetInt(25))
        Me.CaptionLabel19.TabIndex = DataTables.GetInt(3)
        Me.CaptionLabel19.Text = StringTable.sus(58691)
        Me.ValueBox19.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(451))
        Me.ValueBox19.Name = StringTable.sus(58548)
        Me.ValueBox19.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox19.TabIndex = DataTables.GetInt(452)
        Me.CaptionLabel20.AutoSize = True
        Me.CaptionLabel20.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(180))
        Me.CaptionLabel20.Name = StringTable.sus(58416)
        Me.CaptionLabel20.Size = New System.Drawing.Size(DataTables.GetInt(177), DataTables.GetInt(25))
        Me.CaptionLabel20.TabIndex = DataTables.GetInt(355)
        Me.CaptionLabel20.Text = StringTable.sus(58385)
        Me.ValueBox20.Location = New System.Drawing.Point(DataTables.GetInt(128), DataTables.GetInt(39))
        Me.ValueBox20.Name = StringTable.sus(58491)
        Me.ValueBox20.Size = New System.Drawing.Size(DataTables.GetInt(336), DataTables.GetInt(16))
        Me.ValueBox20.TabIndex = DataTables.GetInt(210)
        Me.CaptionLabel21.AutoSize = True
        Me.CaptionLabel21.Location = New System.Drawing.Point(DataTables.GetInt(13), DataTables.GetInt(265))
        Me.CaptionLabel21.Name = StringTable.sus(64526)
        Me.CaptionLabel21.Size = New System.Drawing.Size(DataTables.GetInt(393), DataTables.GetInt(25))
        Me.CaptionLabel21.TabIndex = DataTables.GetInt(400)
        Me.CaptionLabel21.Text = StringTable.sus(64533)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(DataTables.GetFloat(1), DataTables.GetFloat(2))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(DataTables.GetInt(453), DataTables.GetInt(454))
        Me.Controls.Add(Me.ValueBox20)
        Me.Controls.Add(Me.CaptionLabel21)
        Me.Controls.Add(Me.ValueBox19)
        Me.Controls.Add(Me.CaptionLabel20)
        Me.Controls.Add(Me.ValueBox18)
        Me.Controls.Add(Me.CaptionLabel19)
        Me.Controls.Add(Me.ValueBox17)
        Me.Controls.Add(Me.CaptionLabel18)
        Me.Controls.Add(Me.ValueBox16)
        Me.Controls.Add(Me.CaptionLabel17)
        Me.Controls.Add(Me.ValueBox14)
        Me.Controls.Add(Me.CaptionLabel15)
        Me.Controls.Add(Me.ValueBox15)
        Me.Controls.Add(Me.CaptionLabel16)
        Me.Controls.Add(Me.ValueBox13)
        Me.Controls.Add(Me.CaptionLabel14)
        Me.Controls.Add(Me.ChoiceRadio4)
        Me.Controls.Add(Me.CaptionLabel13)
        Me.Controls.Add(Me.ChoiceRadio3)
        Me.Controls.Add(Me.ChoiceRadio2)
        Me.Controls.Add(Me.ChoiceRadio1)
        Me.Controls.Add(Me.ValueBox12)
        Me.Controls.Add(Me.CaptionLabel12)
        Me.Controls.Add(Me.ValueBox11)
        Me.Controls.Add(Me.CaptionLabel11)
        Me.Controls.Add(Me.ValueBox10)
        Me.Controls.Add(Me.CaptionLabel10)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ValueBox1)
        Me.Controls.Add(Me.ValueBox2)
        Me.Controls.Add(Me.ValueBox3)
        Me.Controls.Add(Me.ValueBox4)
        Me.Controls.Add(Me.ValueBox5)
        Me.Controls.Add(Me.ValueBox6)
        Me.Controls.Add(Me.ValueBox7)
        Me.Controls.Add(Me.ValueBox8)
        Me.Controls.Add(Me.ValueBox9)
        Me.Controls.Add(Me.CaptionLabel1)
        Me.Controls.Add(Me.CaptionLabel2)
        Me.Controls.Add(Me.CaptionLabel3)
        Me.Controls.Add(Me.CaptionLabel4)
        Me.Controls.Add(Me.CaptionLabel5)
        Me.Controls.Add(Me.CaptionLabel6)
        Me.Controls.Add(Me.CaptionLabel7)
        Me.Controls.Add(Me.CaptionLabel8)
        Me.Controls.Add(Me.CaptionLabel9)
        Me.Name = StringTable.sus(64208)
        Me.Text = StringTable.sus(64008)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ValueBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ValueBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ValueBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents ValueBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel11 As System.Windows.Forms.Label
    Friend WithEvents ValueBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel12 As System.Windows.Forms.Label
    Friend WithEvents ChoiceRadio1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChoiceRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChoiceRadio3 As System.Windows.Forms.RadioButton
    Friend WithEvents CaptionLabel13 As System.Windows.Forms.Label
    Friend WithEvents ChoiceRadio4 As System.Windows.Forms.RadioButton
    Friend WithEvents ValueBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel14 As System.Windows.Forms.Label
    Friend WithEvents ValueBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel15 As System.Windows.Forms.Label
    Friend WithEvents ValueBox15 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel16 As System.Windows.Forms.Label
    Friend WithEvents ValueBox16 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel17 As System.Windows.Forms.Label
    Friend WithEvents ValueBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel18 As System.Windows.Forms.Label
    Friend WithEvents ValueBox18 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel19 As System.Windows.Forms.Label
    Friend WithEvents ValueBox19 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel20 As System.Windows.Forms.Label
    Friend WithEvents ValueBox20 As System.Windows.Forms.TextBox
    Friend WithEvents CaptionLabel21 As System.Windows.Forms.Label
End Class
