<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field below is Nothing until InitializeComponent has run, so no control may be
    ''' used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ocancel = New System.Windows.Forms.Button()
        Me.GrdLine_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdLockLine_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdInter_cbox = New System.Windows.Forms.CheckBox()
        Me.GridMidpoint_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdCenter_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdNear_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdPoint_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdAuto_opt = New System.Windows.Forms.RadioButton()
        Me.GrdPara_opt = New System.Windows.Forms.RadioButton()
        Me.GrdTangent_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdTracking_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdEnable_cbox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GrdEnd_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdVertex_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdQuadrant_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdTangentDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdEndDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdPointDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdNearDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrdMidpointDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdIntersectionDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdCenterDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrdLineDraw_opt = New System.Windows.Forms.RadioButton()
        Me.GrdRectangleDraw_opt = New System.Windows.Forms.RadioButton()
        Me.GrdCircleDraw_opt = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrdPerpen_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdOrtho_cbox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GrdEllipseDraw_opt = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrdPolylineDraw_opt = New System.Windows.Forms.RadioButton()
        Me.GrdAreaDraw_opt = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GrdAngle_opt = New System.Windows.Forms.RadioButton()
        Me.GrdQuadrantDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdVerticalDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.billCodeTxt = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GrdTrackerDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.GrdPerpenDraw_cbox = New System.Windows.Forms.CheckBox()
        Me.barcodeColor_cbox = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.billCancelCodeTxt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.balanceInfo_txt = New System.Windows.Forms.TextBox()
        Me.openOption_txt = New System.Windows.Forms.TextBox()
        Me.originLine_cbox = New System.Windows.Forms.CheckBox()
        Me.centerLine_cbox = New System.Windows.Forms.CheckBox()
        Me.moldPathLine_cbox = New System.Windows.Forms.CheckBox()
        Me.moldLine_cbox = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FirstCheckBox = New System.Windows.Forms.CheckBox()
        Me.SecondCheckBox = New System.Windows.Forms.CheckBox()
        Me.ThirdCheckBox = New System.Windows.Forms.CheckBox()
        Me.FourthCheckBox = New System.Windows.Forms.CheckBox()
        Me.FifthCheckBox = New System.Windows.Forms.CheckBox()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.SeventhLabel = New System.Windows.Forms.Label()
        Me.InputTextBox = New System.Windows.Forms.TextBox()
        Me.EighthLabel = New System.Windows.Forms.Label()
        Me.NinthLabel = New System.Windows.Forms.Label()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.TenthLabel = New System.Windows.Forms.Label()
        Me.SixthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton()
        Me.EleventhLabel = New System.Windows.Forms.Label()
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton()
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton()
        Me.EighthCheckBox = New System.Windows.Forms.CheckBox()
        Me.NinthCheckBox = New System.Windows.Forms.CheckBox()
        Me.ThirdTextBox = New System.Windows.Forms.TextBox()
        Me.TwelfthLabel = New System.Windows.Forms.Label()
        Me.TenthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SettingsTabPage = New System.Windows.Forms.TabPage()
        Me.ThirteenthLabel = New System.Windows.Forms.Label()
        Me.FourthTextBox = New System.Windows.Forms.TextBox()
        Me.FourteenthLabel = New System.Windows.Forms.Label()
        Me.FifthTextBox = New System.Windows.Forms.TextBox()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.FourthButton = New System.Windows.Forms.Button()
        Me.EleventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.TwelfthCheckBox = New System.Windows.Forms.CheckBox()
        Me.ThirteenthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SixthTextBox = New System.Windows.Forms.TextBox()
        Me.FourteenthCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        Me.GrdAuto_opt.AutoSize = True
        Me.GrdAuto_opt.Location = New System.Drawing.Point(8, 20)
        Me.GrdAuto_opt.Name = "GrdAuto_opt"
        Me.GrdAuto_opt.Text = "GrdAuto_opt"
        Me.GrdPara_opt.AutoSize = True
        Me.GrdPara_opt.Location = New System.Drawing.Point(8, 44)
        Me.GrdPara_opt.Name = "GrdPara_opt"
        Me.GrdPara_opt.Text = "GrdPara_opt"
        Me.GrdAngle_opt.AutoSize = True
        Me.GrdAngle_opt.Location = New System.Drawing.Point(8, 68)
        Me.GrdAngle_opt.Name = "GrdAngle_opt"
        Me.GrdAngle_opt.Text = "GrdAngle_opt"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GrdAuto_opt, Me.GrdPara_opt, Me.GrdAngle_opt})
        Me.GroupBox1.Size = New System.Drawing.Size(190, 104)
        Me.GrdLineDraw_opt.AutoSize = True
        Me.GrdLineDraw_opt.Location = New System.Drawing.Point(8, 20)
        Me.GrdLineDraw_opt.Name = "GrdLineDraw_opt"
        Me.GrdLineDraw_opt.Text = "GrdLineDraw_opt"
        Me.GrdRectangleDraw_opt.AutoSize = True
        Me.GrdRectangleDraw_opt.Location = New System.Drawing.Point(8, 44)
        Me.GrdRectangleDraw_opt.Name = "GrdRectangleDraw_opt"
        Me.GrdRectangleDraw_opt.Text = "GrdRectangleDraw_opt"
        Me.GrdCircleDraw_opt.AutoSize = True
        Me.GrdCircleDraw_opt.Location = New System.Drawing.Point(8, 68)
        Me.GrdCircleDraw_opt.Name = "GrdCircleDraw_opt"
        Me.GrdCircleDraw_opt.Text = "GrdCircleDraw_opt"
        Me.GrdEllipseDraw_opt.AutoSize = True
        Me.GrdEllipseDraw_opt.Location = New System.Drawing.Point(8, 92)
        Me.GrdEllipseDraw_opt.Name = "GrdEllipseDraw_opt"
        Me.GrdEllipseDraw_opt.Text = "GrdEllipseDraw_opt"
        Me.GrdPolylineDraw_opt.AutoSize = True
        Me.GrdPolylineDraw_opt.Location = New System.Drawing.Point(8, 116)
        Me.GrdPolylineDraw_opt.Name = "GrdPolylineDraw_opt"
        Me.GrdPolylineDraw_opt.Text = "GrdPolylineDraw_opt"
        Me.GrdAreaDraw_opt.AutoSize = True
        Me.GrdAreaDraw_opt.Location = New System.Drawing.Point(8, 140)
        Me.GrdAreaDraw_opt.Name = "GrdAreaDraw_opt"
        Me.GrdAreaDraw_opt.Text = "GrdAreaDraw_opt"
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.GrdLineDraw_opt, Me.GrdRectangleDraw_opt, Me.GrdCircleDraw_opt, Me.GrdEllipseDraw_opt, Me.GrdPolylineDraw_opt, Me.GrdAreaDraw_opt})
        Me.GroupBox2.Size = New System.Drawing.Size(190, 176)
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Location = New System.Drawing.Point(8, 20)
        Me.FirstRadioButton.Name = "FirstRadioButton"
        Me.FirstRadioButton.Text = "FirstRadioButton"
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Location = New System.Drawing.Point(8, 44)
        Me.SecondRadioButton.Name = "SecondRadioButton"
        Me.SecondRadioButton.Text = "SecondRadioButton"
        Me.ThirdRadioButton.AutoSize = True
        Me.ThirdRadioButton.Location = New System.Drawing.Point(8, 68)
        Me.ThirdRadioButton.Name = "ThirdRadioButton"
        Me.ThirdRadioButton.Text = "ThirdRadioButton"
        Me.OptionsGroupBox.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstRadioButton, Me.SecondRadioButton, Me.ThirdRadioButton})
        Me.OptionsGroupBox.Size = New System.Drawing.Size(190, 104)
        Me.GrdLine_cbox.AutoSize = True
        Me.GrdLine_cbox.Location = New System.Drawing.Point(8, 8)
        Me.GrdLine_cbox.Name = "GrdLine_cbox"
        Me.GrdLine_cbox.Text = "GrdLine_cbox"
        Me.GrdLockLine_cbox.AutoSize = True
        Me.GrdLockLine_cbox.Location = New System.Drawing.Point(8, 36)
        Me.GrdLockLine_cbox.Name = "GrdLockLine_cbox"
        Me.GrdLockLine_cbox.Text = "GrdLockLine_cbox"
        Me.GrdInter_cbox.AutoSize = True
        Me.GrdInter_cbox.Location = New System.Drawing.Point(8, 64)
        Me.GrdInter_cbox.Name = "GrdInter_cbox"
        Me.GrdInter_cbox.Text = "GrdInter_cbox"
        Me.GridMidpoint_cbox.AutoSize = True
        Me.GridMidpoint_cbox.Location = New System.Drawing.Point(8, 92)
        Me.GridMidpoint_cbox.Name = "GridMidpoint_cbox"
        Me.GridMidpoint_cbox.Text = "GridMidpoint_cbox"
        Me.GrdCenter_cbox.AutoSize = True
        Me.GrdCenter_cbox.Location = New System.Drawing.Point(8, 120)
        Me.GrdCenter_cbox.Name = "GrdCenter_cbox"
        Me.GrdCenter_cbox.Text = "GrdCenter_cbox"
        Me.GrdNear_cbox.AutoSize = True
        Me.GrdNear_cbox.Location = New System.Drawing.Point(8, 148)
        Me.GrdNear_cbox.Name = "GrdNear_cbox"
        Me.GrdNear_cbox.Text = "GrdNear_cbox"
        Me.GrdPoint_cbox.AutoSize = True
        Me.GrdPoint_cbox.Location = New System.Drawing.Point(8, 176)
        Me.GrdPoint_cbox.Name = "GrdPoint_cbox"
        Me.GrdPoint_cbox.Text = "GrdPoint_cbox"
        Me.GrdTangent_cbox.AutoSize = True
        Me.GrdTangent_cbox.Location = New System.Drawing.Point(8, 204)
        Me.GrdTangent_cbox.Name = "GrdTangent_cbox"
        Me.GrdTangent_cbox.Text = "GrdTangent_cbox"
        Me.GrdTracking_cbox.AutoSize = True
        Me.GrdTracking_cbox.Location = New System.Drawing.Point(8, 232)
        Me.GrdTracking_cbox.Name = "GrdTracking_cbox"
        Me.GrdTracking_cbox.Text = "GrdTracking_cbox"
        Me.GrdEnable_cbox.AutoSize = True
        Me.GrdEnable_cbox.Location = New System.Drawing.Point(8, 260)
        Me.GrdEnable_cbox.Name = "GrdEnable_cbox"
        Me.GrdEnable_cbox.Text = "GrdEnable_cbox"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        Me.GrdEnd_cbox.AutoSize = True
        Me.GrdEnd_cbox.Location = New System.Drawing.Point(8, 316)
        Me.GrdEnd_cbox.Name = "GrdEnd_cbox"
        Me.GrdEnd_cbox.Text = "GrdEnd_cbox"
        Me.GrdVertex_cbox.AutoSize = True
        Me.GrdVertex_cbox.Location = New System.Drawing.Point(8, 344)
        Me.GrdVertex_cbox.Name = "GrdVertex_cbox"
        Me.GrdVertex_cbox.Text = "GrdVertex_cbox"
        Me.GrdQuadrant_cbox.AutoSize = True
        Me.GrdQuadrant_cbox.Location = New System.Drawing.Point(8, 372)
        Me.GrdQuadrant_cbox.Name = "GrdQuadrant_cbox"
        Me.GrdQuadrant_cbox.Text = "GrdQuadrant_cbox"
        Me.GrdTangentDraw_cbox.AutoSize = True
        Me.GrdTangentDraw_cbox.Location = New System.Drawing.Point(208, 8)
        Me.GrdTangentDraw_cbox.Name = "GrdTangentDraw_cbox"
        Me.GrdTangentDraw_cbox.Text = "GrdTangentDraw_cbox"
        Me.GrdEndDraw_cbox.AutoSize = True
        Me.GrdEndDraw_cbox.Location = New System.Drawing.Point(208, 36)
        Me.GrdEndDraw_cbox.Name = "GrdEndDraw_cbox"
        Me.GrdEndDraw_cbox.Text = "GrdEndDraw_cbox"
        Me.GrdPointDraw_cbox.AutoSize = True
        Me.GrdPointDraw_cbox.Location = New System.Drawing.Point(208, 64)
        Me.GrdPointDraw_cbox.Name = "GrdPointDraw_cbox"
        Me.GrdPointDraw_cbox.Text = "GrdPointDraw_cbox"
        Me.GrdNearDraw_cbox.AutoSize = True
        Me.GrdNearDraw_cbox.Location = New System.Drawing.Point(208, 92)
        Me.GrdNearDraw_cbox.Name = "GrdNearDraw_cbox"
        Me.GrdNearDraw_cbox.Text = "GrdNearDraw_cbox"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        Me.GrdMidpointDraw_cbox.AutoSize = True
        Me.GrdMidpointDraw_cbox.Location = New System.Drawing.Point(208, 148)
        Me.GrdMidpointDraw_cbox.Name = "GrdMidpointDraw_cbox"
        Me.GrdMidpointDraw_cbox.Text = "GrdMidpointDraw_cbox"
        Me.GrdIntersectionDraw_cbox.AutoSize = True
        Me.GrdIntersectionDraw_cbox.Location = New System.Drawing.Point(208, 176)
        Me.GrdIntersectionDraw_cbox.Name = "GrdIntersectionDraw_cbox"
        Me.GrdIntersectionDraw_cbox.Text = "GrdIntersectionDraw_cbox"
        Me.GrdCenterDraw_cbox.AutoSize = True
        Me.GrdCenterDraw_cbox.Location = New System.Drawing.Point(208, 204)
        Me.GrdCenterDraw_cbox.Name = "GrdCenterDraw_cbox"
        Me.GrdCenterDraw_cbox.Text = "GrdCenterDraw_cbox"
        Me.GroupBox2.Location = New System.Drawing.Point(208, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "GroupBox2"
        Me.GroupBox1.Location = New System.Drawing.Point(208, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "GroupBox1"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        Me.GrdPerpen_cbox.AutoSize = True
        Me.GrdPerpen_cbox.Location = New System.Drawing.Point(208, 316)
        Me.GrdPerpen_cbox.Name = "GrdPerpen_cbox"
        Me.GrdPerpen_cbox.Text = "GrdPerpen_cbox"
        Me.GrdOrtho_cbox.AutoSize = True
        Me.GrdOrtho_cbox.Location = New System.Drawing.Point(208, 344)
        Me.GrdOrtho_cbox.Name = "GrdOrtho_cbox"
        Me.GrdOrtho_cbox.Text = "GrdOrtho_cbox"
        Me.GroupBox3.Location = New System.Drawing.Point(208, 372)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "GroupBox3"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(408, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(408, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        Me.GrdQuadrantDraw_cbox.AutoSize = True
        Me.GrdQuadrantDraw_cbox.Location = New System.Drawing.Point(408, 64)
        Me.GrdQuadrantDraw_cbox.Name = "GrdQuadrantDraw_cbox"
        Me.GrdQuadrantDraw_cbox.Text = "GrdQuadrantDraw_cbox"
        Me.GrdVerticalDraw_cbox.AutoSize = True
        Me.GrdVerticalDraw_cbox.Location = New System.Drawing.Point(408, 92)
        Me.GrdVerticalDraw_cbox.Name = "GrdVerticalDraw_cbox"
        Me.GrdVerticalDraw_cbox.Text = "GrdVerticalDraw_cbox"
        Me.GrdTrackerDraw_cbox.AutoSize = True
        Me.GrdTrackerDraw_cbox.Location = New System.Drawing.Point(408, 120)
        Me.GrdTrackerDraw_cbox.Name = "GrdTrackerDraw_cbox"
        Me.GrdTrackerDraw_cbox.Text = "GrdTrackerDraw_cbox"
        Me.GrdPerpenDraw_cbox.AutoSize = True
        Me.GrdPerpenDraw_cbox.Location = New System.Drawing.Point(408, 148)
        Me.GrdPerpenDraw_cbox.Name = "GrdPerpenDraw_cbox"
        Me.GrdPerpenDraw_cbox.Text = "GrdPerpenDraw_cbox"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GrdLine_cbox, Me.GrdLockLine_cbox, Me.GrdInter_cbox, Me.GridMidpoint_cbox, Me.GrdCenter_cbox, Me.GrdNear_cbox, Me.GrdPoint_cbox, Me.GrdTangent_cbox, Me.GrdTracking_cbox, Me.GrdEnable_cbox, Me.Label4, Me.GrdEnd_cbox, Me.GrdVertex_cbox, Me.GrdQuadrant_cbox, Me.GrdTangentDraw_cbox, Me.GrdEndDraw_cbox, Me.GrdPointDraw_cbox, Me.GrdNearDraw_cbox, Me.Label5, Me.GrdMidpointDraw_cbox, Me.GrdIntersectionDraw_cbox, Me.GrdCenterDraw_cbox, Me.GroupBox2, Me.GroupBox1, Me.Label6, Me.GrdPerpen_cbox, Me.GrdOrtho_cbox, Me.GroupBox3, Me.Label7, Me.Label12, Me.GrdQuadrantDraw_cbox, Me.GrdVerticalDraw_cbox, Me.GrdTrackerDraw_cbox, Me.GrdPerpenDraw_cbox})
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.billCodeTxt.Location = New System.Drawing.Point(8, 8)
        Me.billCodeTxt.Name = "billCodeTxt"
        Me.TextBox1.Location = New System.Drawing.Point(8, 36)
        Me.TextBox1.Name = "TextBox1"
        Me.barcodeColor_cbox.AutoSize = True
        Me.barcodeColor_cbox.Location = New System.Drawing.Point(8, 64)
        Me.barcodeColor_cbox.Name = "barcodeColor_cbox"
        Me.barcodeColor_cbox.Text = "barcodeColor_cbox"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        Me.billCancelCodeTxt.Location = New System.Drawing.Point(8, 148)
        Me.billCancelCodeTxt.Name = "billCancelCodeTxt"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Label14"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        Me.TextBox2.Location = New System.Drawing.Point(8, 260)
        Me.TextBox2.Name = "TextBox2"
        Me.balanceInfo_txt.Location = New System.Drawing.Point(8, 288)
        Me.balanceInfo_txt.Name = "balanceInfo_txt"
        Me.openOption_txt.Location = New System.Drawing.Point(8, 316)
        Me.openOption_txt.Name = "openOption_txt"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.billCodeTxt, Me.TextBox1, Me.barcodeColor_cbox, Me.Label8, Me.Label9, Me.billCancelCodeTxt, Me.Label10, Me.Label14, Me.Label15, Me.TextBox2, Me.balanceInfo_txt, Me.openOption_txt})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.originLine_cbox.AutoSize = True
        Me.originLine_cbox.Location = New System.Drawing.Point(8, 8)
        Me.originLine_cbox.Name = "originLine_cbox"
        Me.originLine_cbox.Text = "originLine_cbox"
        Me.centerLine_cbox.AutoSize = True
        Me.centerLine_cbox.Location = New System.Drawing.Point(8, 36)
        Me.centerLine_cbox.Name = "centerLine_cbox"
        Me.centerLine_cbox.Text = "centerLine_cbox"
        Me.moldPathLine_cbox.AutoSize = True
        Me.moldPathLine_cbox.Location = New System.Drawing.Point(8, 64)
        Me.moldPathLine_cbox.Name = "moldPathLine_cbox"
        Me.moldPathLine_cbox.Text = "moldPathLine_cbox"
        Me.moldLine_cbox.AutoSize = True
        Me.moldLine_cbox.Location = New System.Drawing.Point(8, 92)
        Me.moldLine_cbox.Name = "moldLine_cbox"
        Me.moldLine_cbox.Text = "moldLine_cbox"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Label16"
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.originLine_cbox, Me.centerLine_cbox, Me.moldPathLine_cbox, Me.moldLine_cbox, Me.Label16})
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Location = New System.Drawing.Point(8, 8)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Text = "FirstLabel"
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(8, 36)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Text = "SecondLabel"
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(8, 64)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Text = "ThirdLabel"
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Location = New System.Drawing.Point(8, 92)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Text = "FourthLabel"
        Me.FirstCheckBox.AutoSize = True
        Me.FirstCheckBox.Location = New System.Drawing.Point(8, 120)
        Me.FirstCheckBox.Name = "FirstCheckBox"
        Me.FirstCheckBox.Text = "FirstCheckBox"
        Me.SecondCheckBox.AutoSize = True
        Me.SecondCheckBox.Location = New System.Drawing.Point(8, 148)
        Me.SecondCheckBox.Name = "SecondCheckBox"
        Me.SecondCheckBox.Text = "SecondCheckBox"
        Me.ThirdCheckBox.AutoSize = True
        Me.ThirdCheckBox.Location = New System.Drawing.Point(8, 176)
        Me.ThirdCheckBox.Name = "ThirdCheckBox"
        Me.ThirdCheckBox.Text = "ThirdCheckBox"
        Me.FourthCheckBox.AutoSize = True
        Me.FourthCheckBox.Location = New System.Drawing.Point(8, 204)
        Me.FourthCheckBox.Name = "FourthCheckBox"
        Me.FourthCheckBox.Text = "FourthCheckBox"
        Me.FifthCheckBox.AutoSize = True
        Me.FifthCheckBox.Location = New System.Drawing.Point(8, 232)
        Me.FifthCheckBox.Name = "FifthCheckBox"
        Me.FifthCheckBox.Text = "FifthCheckBox"
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.Location = New System.Drawing.Point(8, 260)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Text = "FifthLabel"
        Me.SixthLabel.AutoSize = True
        Me.SixthLabel.Location = New System.Drawing.Point(8, 288)
        Me.SixthLabel.Name = "SixthLabel"
        Me.SixthLabel.Text = "SixthLabel"
        Me.SeventhLabel.AutoSize = True
        Me.SeventhLabel.Location = New System.Drawing.Point(8, 316)
        Me.SeventhLabel.Name = "SeventhLabel"
        Me.SeventhLabel.Text = "SeventhLabel"
        Me.InputTextBox.Location = New System.Drawing.Point(8, 344)
        Me.InputTextBox.Name = "InputTextBox"
        Me.EighthLabel.AutoSize = True
        Me.EighthLabel.Location = New System.Drawing.Point(8, 372)
        Me.EighthLabel.Name = "EighthLabel"
        Me.EighthLabel.Text = "EighthLabel"
        Me.NinthLabel.AutoSize = True
        Me.NinthLabel.Location = New System.Drawing.Point(208, 8)
        Me.NinthLabel.Name = "NinthLabel"
        Me.NinthLabel.Text = "NinthLabel"
        Me.SecondTextBox.Location = New System.Drawing.Point(208, 36)
        Me.SecondTextBox.Name = "SecondTextBox"
        Me.TenthLabel.AutoSize = True
        Me.TenthLabel.Location = New System.Drawing.Point(208, 64)
        Me.TenthLabel.Name = "TenthLabel"
        Me.TenthLabel.Text = "TenthLabel"
        Me.SixthCheckBox.AutoSize = True
        Me.SixthCheckBox.Location = New System.Drawing.Point(208, 92)
        Me.SixthCheckBox.Name = "SixthCheckBox"
        Me.SixthCheckBox.Text = "SixthCheckBox"
        Me.SeventhCheckBox.AutoSize = True
        Me.SeventhCheckBox.Location = New System.Drawing.Point(208, 120)
        Me.SeventhCheckBox.Name = "SeventhCheckBox"
        Me.SeventhCheckBox.Text = "SeventhCheckBox"
        Me.OptionsGroupBox.Location = New System.Drawing.Point(208, 148)
        Me.OptionsGroupBox.Name = "OptionsGroupBox"
        Me.OptionsGroupBox.Text = "OptionsGroupBox"
        Me.EleventhLabel.AutoSize = True
        Me.EleventhLabel.Location = New System.Drawing.Point(208, 176)
        Me.EleventhLabel.Name = "EleventhLabel"
        Me.EleventhLabel.Text = "EleventhLabel"
        Me.EighthCheckBox.AutoSize = True
        Me.EighthCheckBox.Location = New System.Drawing.Point(208, 204)
        Me.EighthCheckBox.Name = "EighthCheckBox"
        Me.EighthCheckBox.Text = "EighthCheckBox"
        Me.NinthCheckBox.AutoSize = True
        Me.NinthCheckBox.Location = New System.Drawing.Point(208, 232)
        Me.NinthCheckBox.Name = "NinthCheckBox"
        Me.NinthCheckBox.Text = "NinthCheckBox"
        Me.ThirdTextBox.Location = New System.Drawing.Point(208, 260)
        Me.ThirdTextBox.Name = "ThirdTextBox"
        Me.TwelfthLabel.AutoSize = True
        Me.TwelfthLabel.Location = New System.Drawing.Point(208, 288)
        Me.TwelfthLabel.Name = "TwelfthLabel"
        Me.TwelfthLabel.Text = "TwelfthLabel"
        Me.TenthCheckBox.AutoSize = True
        Me.TenthCheckBox.Location = New System.Drawing.Point(208, 316)
        Me.TenthCheckBox.Name = "TenthCheckBox"
        Me.TenthCheckBox.Text = "TenthCheckBox"
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstLabel, Me.SecondLabel, Me.ThirdLabel, Me.FourthLabel, Me.FirstCheckBox, Me.SecondCheckBox, Me.ThirdCheckBox, Me.FourthCheckBox, Me.FifthCheckBox, Me.FifthLabel, Me.SixthLabel, Me.SeventhLabel, Me.InputTextBox, Me.EighthLabel, Me.NinthLabel, Me.SecondTextBox, Me.TenthLabel, Me.SixthCheckBox, Me.SeventhCheckBox, Me.OptionsGroupBox, Me.EleventhLabel, Me.EighthCheckBox, Me.NinthCheckBox, Me.ThirdTextBox, Me.TwelfthLabel, Me.TenthCheckBox})
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.ThirteenthLabel.AutoSize = True
        Me.ThirteenthLabel.Location = New System.Drawing.Point(8, 8)
        Me.ThirteenthLabel.Name = "ThirteenthLabel"
        Me.ThirteenthLabel.Text = "ThirteenthLabel"
        Me.FourthTextBox.Location = New System.Drawing.Point(8, 36)
        Me.FourthTextBox.Name = "FourthTextBox"
        Me.FourteenthLabel.AutoSize = True
        Me.FourteenthLabel.Location = New System.Drawing.Point(8, 64)
        Me.FourteenthLabel.Name = "FourteenthLabel"
        Me.FourteenthLabel.Text = "FourteenthLabel"
        Me.FifthTextBox.Location = New System.Drawing.Point(8, 92)
        Me.FifthTextBox.Name = "FifthTextBox"
        Me.FirstButton.Location = New System.Drawing.Point(8, 120)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Text = "FirstButton"
        Me.SecondButton.Location = New System.Drawing.Point(8, 148)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Text = "SecondButton"
        Me.ThirdButton.Location = New System.Drawing.Point(8, 176)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Text = "ThirdButton"
        Me.FourthButton.Location = New System.Drawing.Point(8, 204)
        Me.FourthButton.Name = "FourthButton"
        Me.FourthButton.Text = "FourthButton"
        Me.EleventhCheckBox.AutoSize = True
        Me.EleventhCheckBox.Location = New System.Drawing.Point(8, 232)
        Me.EleventhCheckBox.Name = "EleventhCheckBox"
        Me.EleventhCheckBox.Text = "EleventhCheckBox"
        Me.TwelfthCheckBox.AutoSize = True
        Me.TwelfthCheckBox.Location = New System.Drawing.Point(8, 260)
        Me.TwelfthCheckBox.Name = "TwelfthCheckBox"
        Me.TwelfthCheckBox.Text = "TwelfthCheckBox"
        Me.ThirteenthCheckBox.AutoSize = True
        Me.ThirteenthCheckBox.Location = New System.Drawing.Point(8, 288)
        Me.ThirteenthCheckBox.Name = "ThirteenthCheckBox"
        Me.ThirteenthCheckBox.Text = "ThirteenthCheckBox"
        Me.SixthTextBox.Location = New System.Drawing.Point(8, 316)
        Me.SixthTextBox.Name = "SixthTextBox"
        Me.FourteenthCheckBox.AutoSize = True
        Me.FourteenthCheckBox.Location = New System.Drawing.Point(8, 344)
        Me.FourteenthCheckBox.Name = "FourteenthCheckBox"
        Me.FourteenthCheckBox.Text = "FourteenthCheckBox"
        Me.SettingsTabPage.AutoScroll = True
        Me.SettingsTabPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.ThirteenthLabel, Me.FourthTextBox, Me.FourteenthLabel, Me.FifthTextBox, Me.FirstButton, Me.SecondButton, Me.ThirdButton, Me.FourthButton, Me.EleventhCheckBox, Me.TwelfthCheckBox, Me.ThirteenthCheckBox, Me.SixthTextBox, Me.FourteenthCheckBox})
        Me.SettingsTabPage.Name = "SettingsTabPage"
        Me.SettingsTabPage.Text = "SettingsTabPage"
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.SettingsTabPage})
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.ocancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ocancel.Name = "ocancel"
        Me.ocancel.Text = "ocancel"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ocancel)
        Me.Name = "OptionsForm"
        Me.Text = "OptionsForm"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. components stays Nothing when no control needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                ' Only components that were placed in this container are disposed here. The
                ' controls are disposed separately, through the base call in the Finally block.
                components.Dispose()
            End If
        Finally
            ' The base Form disposes every control in Me.Controls and, through each control's own
            ' Controls list, every descendant. That means TabControl1, ocancel, all five tab pages
            ' and all their children are freed here without being listed in this method.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-clause
    ''' handlers from the old control to the new one. The designer keeps these declarations in step
    ''' with InitializeComponent, so rename them through the designer.
    ''' </summary>
    Friend WithEvents ocancel As Button
    ''' <summary>
    ''' On each tab page, controls are placed in columns at x = 8, 208 and 408, with rows 28 pixels
    ''' apart starting at y = 8. For example, GrdPoint_cbox is the seventh row (index 6), so its y
    ''' is 8 + 28 × 6 = 176.
    ''' </summary>
    Friend WithEvents GrdLine_cbox As CheckBox
    Friend WithEvents GrdLockLine_cbox As CheckBox
    Friend WithEvents GrdInter_cbox As CheckBox
    Friend WithEvents GridMidpoint_cbox As CheckBox
    Friend WithEvents GrdCenter_cbox As CheckBox
    Friend WithEvents GrdNear_cbox As CheckBox
    Friend WithEvents GrdPoint_cbox As CheckBox
    ''' <summary>
    ''' These radio buttons are Public while the other controls are Friend, so code outside this
    ''' assembly can reach them, and renaming them or narrowing their access can break it.
    ''' </summary>
    Public WithEvents GrdAuto_opt As RadioButton
    ''' <summary>
    ''' GrdPara_opt shares GroupBox1 with GrdAuto_opt and GrdAngle_opt. Radio buttons in the same
    ''' container check each other off, so at most one of these three can be checked. Moving one of
    ''' them to another parent takes it out of that choice.
    ''' </summary>
    Public WithEvents GrdPara_opt As RadioButton
    Friend WithEvents GrdTangent_cbox As CheckBox
    Friend WithEvents GrdTracking_cbox As CheckBox
    Friend WithEvents GrdEnable_cbox As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents GrdEnd_cbox As CheckBox
    Friend WithEvents GrdVertex_cbox As CheckBox
    Friend WithEvents GrdQuadrant_cbox As CheckBox
    Friend WithEvents GrdTangentDraw_cbox As CheckBox
    Friend WithEvents GrdEndDraw_cbox As CheckBox
    Friend WithEvents GrdPointDraw_cbox As CheckBox
    Friend WithEvents GrdNearDraw_cbox As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GrdMidpointDraw_cbox As CheckBox
    Friend WithEvents GrdIntersectionDraw_cbox As CheckBox
    Friend WithEvents GrdCenterDraw_cbox As CheckBox
    ''' <summary>
    ''' GroupBox2 stacks its six radio buttons 24 pixels apart from y = 20, so the last one sits at
    ''' y = 140. Its 176-pixel height leaves room below that.
    ''' </summary>
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    ''' <summary>
    ''' The six *Draw_opt buttons form their own exclusive group inside GroupBox2, independent of
    ''' the three buttons in GroupBox1.
    ''' </summary>
    Public WithEvents GrdLineDraw_opt As RadioButton
    Public WithEvents GrdRectangleDraw_opt As RadioButton
    Public WithEvents GrdCircleDraw_opt As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents GrdPerpen_cbox As CheckBox
    Friend WithEvents GrdOrtho_cbox As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Public WithEvents GrdEllipseDraw_opt As RadioButton
    Friend WithEvents Label7 As Label
    Public WithEvents GrdPolylineDraw_opt As RadioButton
    Public WithEvents GrdAreaDraw_opt As RadioButton
    Friend WithEvents Label12 As Label
    Public WithEvents GrdAngle_opt As RadioButton
    Friend WithEvents GrdQuadrantDraw_cbox As CheckBox
    Friend WithEvents GrdVerticalDraw_cbox As CheckBox
    ''' <summary>
    ''' The text boxes get no Text in InitializeComponent, so they start out empty.
    ''' </summary>
    Friend WithEvents billCodeTxt As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents GrdTrackerDraw_cbox As CheckBox
    Friend WithEvents GrdPerpenDraw_cbox As CheckBox
    Friend WithEvents barcodeColor_cbox As CheckBox
    ''' <summary>
    ''' TabControl1 is added to Me.Controls before ocancel. Docking is laid out from the last
    ''' control back to the first, so ocancel claims the bottom strip first and TabControl1 fills
    ''' what is left. Swapping the two Add calls would let the tab control cover the button.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    ''' <summary>
    ''' AutoScroll lets a page scroll when its rows run below the visible area, as TabPage1's do
    ''' down to y = 372.
    ''' </summary>
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents billCancelCodeTxt As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents balanceInfo_txt As TextBox
    Friend WithEvents openOption_txt As TextBox
    Friend WithEvents originLine_cbox As CheckBox
    Friend WithEvents centerLine_cbox As CheckBox
    Friend WithEvents moldPathLine_cbox As CheckBox
    Friend WithEvents moldLine_cbox As CheckBox
    Friend WithEvents Label16 As Label

    ''' <summary>
    ''' Boolean fields start as False, so each insert part (body, trim surface, thong slot, bottom,
    ''' toe cut) is off until something in the class sets its flag.
    ''' </summary>
    Private _buildInsertBodyFlag As Boolean
    Private _trimLastByInsertSurfaceFlag As Boolean
    Private _includeThongSlotFlag As Boolean
    Private _includeBottomFlag As Boolean
    ''' <summary>
    ''' Unlike the controls above, these flags are neither WithEvents nor created in
    ''' InitializeComponent. The designer therefore does not rewrite them, and they need no
    ''' disposal.
    ''' </summary>
    Private _includeChopToeFlag As Boolean
End Class
