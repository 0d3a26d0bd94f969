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

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. components stays Nothing when no control needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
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
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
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
    Friend WithEvents billCodeTxt As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents GrdTrackerDraw_cbox As CheckBox
    Friend WithEvents GrdPerpenDraw_cbox As CheckBox
    Friend WithEvents barcodeColor_cbox As CheckBox
    Friend WithEvents TabControl1 As TabControl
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
    Friend WithEvents _firstLabel As Label
    Friend WithEvents _secondLabel As Label
    Friend WithEvents _thirdLabel As Label
    Friend WithEvents _fourthLabel As Label
    Friend WithEvents _firstCheckBox As CheckBox
    Friend WithEvents _secondCheckBox As CheckBox
    Friend WithEvents _thirdCheckBox As CheckBox
    Friend WithEvents _fourthCheckBox As CheckBox
    Friend WithEvents _fifthCheckBox As CheckBox
    Friend WithEvents _fifthLabel As Label
    Friend WithEvents _sixthLabel As Label
    Friend WithEvents _seventhLabel As Label
    Friend WithEvents _inputTextBox As TextBox
    Friend WithEvents _eighthLabel As Label
    Friend WithEvents _ninthLabel As Label
    Friend WithEvents _secondTextBox As TextBox
    Friend WithEvents _tenthLabel As Label
    Friend WithEvents _sixthCheckBox As CheckBox
    Friend WithEvents _seventhCheckBox As CheckBox
    Friend WithEvents _optionsGroupBox As GroupBox
    Friend WithEvents _firstRadioButton As RadioButton
    Friend WithEvents _eleventhLabel As Label
    Friend WithEvents _secondRadioButton As RadioButton
    Friend WithEvents _thirdRadioButton As RadioButton
    Friend WithEvents _eighthCheckBox As CheckBox
    Friend WithEvents _ninthCheckBox As CheckBox
    Friend WithEvents _thirdTextBox As TextBox
    Friend WithEvents _twelfthLabel As Label
    Friend WithEvents _tenthCheckBox As CheckBox
    Friend WithEvents _settingsTabPage As TabPage
    Friend WithEvents _thirteenthLabel As Label
    Friend WithEvents _fourthTextBox As TextBox
    Friend WithEvents _fourteenthLabel As Label
    Friend WithEvents _fifthTextBox As TextBox
    Friend WithEvents _firstButton As Button
    Friend WithEvents _secondButton As Button
    Friend WithEvents _thirdButton As Button
    Friend WithEvents _fourthButton As Button
    Friend WithEvents _eleventhCheckBox As CheckBox
    Friend WithEvents _twelfthCheckBox As CheckBox
    Friend WithEvents _thirteenthCheckBox As CheckBox
    Friend WithEvents _sixthTextBox As TextBox
    Friend WithEvents _fourteenthCheckBox As CheckBox

    ''' <summary>
    ''' Boolean fields start as False, so each insert part (body, trim surface, thong slot, bottom,
    ''' toe cut) is off until something in the class sets its flag.
    ''' </summary>
    Private _buildInsertBodyFlag As Boolean
    Private _trimLastByInsertSurfaceFlag As Boolean
    Private _includeThongSlotFlag As Boolean
    Private _includeBottomFlag As Boolean
    Private _includeChopToeFlag As Boolean
End Class
