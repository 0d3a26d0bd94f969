<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.Runtime.InteropServices.Guid("83D6FCC8-4F31-4AE3-BF60-C6528DB232D0")>
Partial Class BrariRexPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
        If disposing AndAlso _components IsNot Nothing Then
          _components.Dispose()
        End If
      Finally
        MyBase.Dispose(disposing)
      End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents ActionButton1 As Button
    Friend WithEvents ActionButton2 As Button
    Friend WithEvents ActionButton3 As Button
    Friend WithEvents ActionButton4 As Button
    Friend WithEvents ContextMenu1 As ContextMenuStrip
    Friend WithEvents ContextMenu2 As ContextMenuStrip
    Friend WithEvents MenuItem1 As ToolStripMenuItem
    Friend WithEvents MenuItem2 As ToolStripMenuItem
    Friend WithEvents MenuItem3 As ToolStripMenuItem
    Friend WithEvents MenuItem4 As ToolStripMenuItem
    Friend WithEvents MenuItem5 As ToolStripMenuItem
    Friend WithEvents MenuItem6 As ToolStripMenuItem
    Friend WithEvents ModeRadioButton1 As RadioButton
    Friend WithEvents ModeRadioButton2 As RadioButton
    Friend WithEvents ContextMenu3 As ContextMenuStrip
    Friend WithEvents MenuItem7 As ToolStripMenuItem
    Friend WithEvents MenuItem8 As ToolStripMenuItem
    Friend WithEvents ActionButton5 As Button
    Friend WithEvents OptionsGroup As GroupBox
    Friend WithEvents HintTooltip As ToolTip
    Friend WithEvents MenuItem9 As ToolStripMenuItem
    Friend WithEvents MenuItem10 As ToolStripMenuItem
    Friend WithEvents ModeRadioButton3 As RadioButton
    Friend WithEvents ActionButton6 As Button
    Friend WithEvents MenuItem11 As ToolStripMenuItem
    Friend WithEvents MenuItem12 As ToolStripMenuItem
    Friend WithEvents MenuItem13 As ToolStripMenuItem
    Friend WithEvents ContextMenu4 As ContextMenuStrip
    Friend WithEvents MenuItem14 As ToolStripMenuItem
    Friend WithEvents MenuItem15 As ToolStripMenuItem
    Friend WithEvents MenuItem16 As ToolStripMenuItem
    Friend WithEvents MenuItem17 As ToolStripMenuItem
    Friend WithEvents ContextMenu5 As ContextMenuStrip
    Friend WithEvents MenuItem18 As ToolStripMenuItem
    Friend WithEvents MenuItem19 As ToolStripMenuItem
    Friend WithEvents MenuItem20 As ToolStripMenuItem
    Friend WithEvents MenuItem21 As ToolStripMenuItem
    Friend WithEvents MenuItem22 As ToolStripMenuItem
    Friend WithEvents ActionButton7 As Button
    Friend WithEvents ActionButton8 As Button
    Friend WithEvents ActionButton9 As Button
    Friend WithEvents ActionButton10 As Button
    Friend WithEvents ActionButton11 As Button
    Friend WithEvents InfoLabel1 As Label
    Friend WithEvents Slider1 As TrackBar
    Friend WithEvents Slider2 As TrackBar
    Friend WithEvents InfoLabel2 As Label
    Friend WithEvents Slider3 As TrackBar
    Friend WithEvents InfoLabel3 As Label
    Friend WithEvents Slider4 As TrackBar
    Friend WithEvents InfoLabel4 As Label
    Friend WithEvents Slider5 As TrackBar
    Friend WithEvents InfoLabel5 As Label
    Friend WithEvents OptionCheck1 As CheckBox
    Friend WithEvents OptionCheck2 As CheckBox
    Friend WithEvents OptionCheck3 As CheckBox
    Friend WithEvents OptionCheck4 As CheckBox
    Friend WithEvents OptionCheck5 As CheckBox
    Friend WithEvents OptionCheck6 As CheckBox
    Friend WithEvents OptionCheck7 As CheckBox
    Friend WithEvents ActionButton12 As Button
    Friend WithEvents ContextMenu6 As ContextMenuStrip
    Friend WithEvents MenuItem23 As ToolStripMenuItem
    Friend WithEvents MenuItem24 As ToolStripMenuItem
    Friend WithEvents MenuItem25 As ToolStripMenuItem
    Friend WithEvents MenuItem26 As ToolStripMenuItem
    Friend WithEvents MenuItem27 As ToolStripMenuItem
    Friend WithEvents MenuItem28 As ToolStripMenuItem
    Friend WithEvents MenuItem29 As ToolStripMenuItem
    Friend WithEvents MenuItem30 As ToolStripMenuItem
    Friend WithEvents MenuItem31 As ToolStripMenuItem
    Friend WithEvents StatusLabel1 As Label
    Friend WithEvents StatusLabel2 As Label
    Friend WithEvents StatusLabel3 As Label
    Friend WithEvents StatusLabel4 As Label
    Friend WithEvents StatusLabel5 As Label
    Friend WithEvents StatusLabel6 As Label
    Friend WithEvents StatusLabel7 As Label
    Friend WithEvents StatusLabel8 As Label
    Friend WithEvents StatusLabel9 As Label
    Friend WithEvents StatusLabel10 As Label
    Friend WithEvents StatusLabel11 As Label
    Friend WithEvents StatusLabel12 As Label
    Friend WithEvents StatusLabel13 As Label
    Friend WithEvents ValueBox1 As TextBox
    Friend WithEvents ValueBox2 As TextBox
    Friend WithEvents ValueBox3 As TextBox
    Friend WithEvents ValueBox4 As TextBox
    Friend WithEvents ValueBox5 As TextBox
    Friend WithEvents ValueBox6 As TextBox
    Friend WithEvents ValueBox7 As TextBox
    Friend WithEvents ValueBox8 As TextBox
    Friend WithEvents ValueBox9 As TextBox
    Friend WithEvents ValueBox10 As TextBox
    Friend WithEvents ValueBox11 As TextBox
    Friend WithEvents ValueBox12 As TextBox
    Friend WithEvents ValueBox13 As TextBox
    Friend WithEvents ValueBox14 As TextBox
    Friend WithEvents ValueBox15 As TextBox
    Friend WithEvents ValueBox16 As TextBox
    Friend WithEvents ValueBox17 As TextBox
    Friend WithEvents ValueBox18 As TextBox
    Friend WithEvents ValueBox19 As TextBox
    Friend WithEvents ValueBox20 As TextBox
    Friend WithEvents ValueBox21 As TextBox
    Friend WithEvents ValueBox22 As TextBox
    Friend WithEvents ValueBox23 As TextBox
    Friend WithEvents ValueBox24 As TextBox
    Friend WithEvents ValueBox25 As TextBox
    Friend WithEvents ValueBox26 As TextBox
    Friend WithEvents ValueBox27 As TextBox
    Friend WithEvents ValueBox28 As TextBox
    Friend WithEvents ValueBox29 As TextBox
    Friend WithEvents ValueBox30 As TextBox
    Friend WithEvents ValueBox31 As TextBox
    Friend WithEvents ValueBox32 As TextBox
    Friend WithEvents ValueBox33 As TextBox
    Friend WithEvents StatusLabel14 As Label
    Friend WithEvents ValueBox34 As TextBox
    Friend WithEvents ValueBox35 As TextBox
    Friend WithEvents ValueBox36 As TextBox
    Friend WithEvents StatusLabel15 As Label
    Friend WithEvents OptionCheck8 As CheckBox
    Friend WithEvents OptionCheck9 As CheckBox
    Friend WithEvents MenuItem32 As ToolStripMenuItem
    Friend WithEvents ValueBox37 As TextBox
    Friend WithEvents ValueBox38 As TextBox
    Friend WithEvents ValueBox39 As TextBox
    Friend WithEvents StatusLabel16 As Label
    Friend WithEvents ActionButton13 As Button
    Friend WithEvents ContextMenu7 As ContextMenuStrip
    Friend WithEvents MenuItem33 As ToolStripMenuItem
    Friend WithEvents MenuItem34 As ToolStripMenuItem
    Friend WithEvents MenuItem35 As ToolStripMenuItem
    Friend WithEvents ActionButton14 As Button
    Friend WithEvents MenuItem36 As ToolStripMenuItem
    Friend WithEvents MenuItem37 As ToolStripMenuItem
    Friend WithEvents ValueBox40 As TextBox
    Friend WithEvents BackgroundJob As System.ComponentModel.BackgroundWorker
    Friend WithEvents OptionCheck10 As CheckBox
    Friend WithEvents OptionCheck11 As CheckBox

    'Controls the code reads by name, and the panel's layout
    Friend WithEvents updimb As CheckBox
    Friend WithEvents ReverseOnCheckBox As CheckBox
    Friend WithEvents ReverseOffCheckBox As CheckBox
    Friend WithEvents chkDisplayMode As CheckBox
    Friend WithEvents chkPreviewFlag As CheckBox
    Friend WithEvents TransitionPlanesCheckBox As CheckBox
    Friend WithEvents GridModeFavoritesCheckBox As CheckBox
    Friend WithEvents chkBrowser As CheckBox
    Friend WithEvents cbLayerFullLast1_Favorites As CheckBox
    Friend WithEvents cbLayerComponent_Favorites As CheckBox
    Friend WithEvents cbLayerInsert_Favorites As CheckBox
    Friend WithEvents cbLayerLastFavorites As CheckBox
    Friend WithEvents ClippingTrackBar As TrackBar
    Friend WithEvents trkTransparencyFullLast As TrackBar
    Friend WithEvents trkTransparencyInsert As TrackBar
    Friend WithEvents trkTransparencyComponent As TrackBar
    Friend WithEvents trkTransparencyLast As TrackBar
    Friend WithEvents OpenPanelButton As Button
    Friend WithEvents SettingsValue As Button
    Friend WithEvents btnDisplayMode As Button
    Friend WithEvents btnShoemaker As Button
    Friend WithEvents btnScan As Button
    Friend WithEvents btnInsert As Button
    Friend WithEvents btnShoemakerLayer As Button
    Friend WithEvents btnDefaultShoeMaker As Button
    Friend WithEvents btnScanLayer As Button
    Friend WithEvents btnInsertLayer As Button
    Friend WithEvents ComponentLayerButton As Button
    Friend WithEvents btnTransferLastdeltaX As Button
    Friend WithEvents btnTransferLastToInsert As Button
    Friend WithEvents btnLengthShoe As Button
    Friend WithEvents btnSectionMode As Button
    Friend WithEvents btnToggleBrowser As Button
    Friend WithEvents SelectPointsButton As Button
    Friend WithEvents btnResetMorph As Button
    Friend WithEvents txtOutlineLength As TextBox
    Friend WithEvents txtSection1 As TextBox
    Friend WithEvents txtSection2 As TextBox
    Friend WithEvents txtSection3 As TextBox
    Friend WithEvents txtSection4 As TextBox
    Friend WithEvents txtSection6 As TextBox
    Friend WithEvents txtSection7 As TextBox
    Friend WithEvents SettingsHost As ContextMenuStrip
    Friend WithEvents favoriteListLabel As Label
    Friend WithEvents favoriteListComboBox As ComboBox
    Friend WithEvents GroupSelectFavorites As GroupBox
    Private WithEvents CommandLayout As FlowLayoutPanel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        updimb = New CheckBox()
        ReverseOnCheckBox = New CheckBox()
        ReverseOffCheckBox = New CheckBox()
        chkDisplayMode = New CheckBox()
        chkPreviewFlag = New CheckBox()
        TransitionPlanesCheckBox = New CheckBox()
        GridModeFavoritesCheckBox = New CheckBox()
        chkBrowser = New CheckBox()
        cbLayerFullLast1_Favorites = New CheckBox()
        cbLayerComponent_Favorites = New CheckBox()
        cbLayerInsert_Favorites = New CheckBox()
        cbLayerLastFavorites = New CheckBox()
        ClippingTrackBar = New TrackBar()
        trkTransparencyFullLast = New TrackBar()
        trkTransparencyInsert = New TrackBar()
        trkTransparencyComponent = New TrackBar()
        trkTransparencyLast = New TrackBar()
        OpenPanelButton = New Button()
        SettingsValue = New Button()
        btnDisplayMode = New Button()
        btnShoemaker = New Button()
        btnScan = New Button()
        btnInsert = New Button()
        btnShoemakerLayer = New Button()
        btnDefaultShoeMaker = New Button()
        btnScanLayer = New Button()
        btnInsertLayer = New Button()
        ComponentLayerButton = New Button()
        btnTransferLastdeltaX = New Button()
        btnTransferLastToInsert = New Button()
        btnLengthShoe = New Button()
        btnSectionMode = New Button()
        btnToggleBrowser = New Button()
        SelectPointsButton = New Button()
        btnResetMorph = New Button()
        SettingsHost = New ContextMenuStrip()
        favoriteListLabel = New Label()
        favoriteListComboBox = New ComboBox()
        GroupSelectFavorites = New GroupBox()
        ActionButton2 = New Button()
        ActionButton3 = New Button()
        ContextMenu1 = New ContextMenuStrip()
        ContextMenu2 = New ContextMenuStrip()
        OptionCheck1 = New CheckBox()
        OptionCheck2 = New CheckBox()
        OptionCheck3 = New CheckBox()
        OptionCheck4 = New CheckBox()
        OptionCheck5 = New CheckBox()
        OptionCheck6 = New CheckBox()
        OptionCheck7 = New CheckBox()
        OptionCheck8 = New CheckBox()
        OptionCheck9 = New CheckBox()
        OptionCheck10 = New CheckBox()
        OptionCheck11 = New CheckBox()
        StatusLabel1 = New Label()
        ValueBox1 = New TextBox()
        ValueBox2 = New TextBox()
        ValueBox3 = New TextBox()
        ValueBox4 = New TextBox()
        ValueBox5 = New TextBox()
        ValueBox6 = New TextBox()
        ValueBox7 = New TextBox()
        ValueBox8 = New TextBox()
        ValueBox9 = New TextBox()
        ValueBox10 = New TextBox()
        ValueBox11 = New TextBox()
        ValueBox12 = New TextBox()
        ValueBox13 = New TextBox()
        ValueBox14 = New TextBox()
        ValueBox15 = New TextBox()
        ValueBox16 = New TextBox()
        ValueBox17 = New TextBox()
        ValueBox18 = New TextBox()
        ValueBox19 = New TextBox()
        ValueBox20 = New TextBox()
        ValueBox21 = New TextBox()
        ValueBox22 = New TextBox()
        ValueBox23 = New TextBox()
        ValueBox24 = New TextBox()
        ValueBox25 = New TextBox()
        ValueBox26 = New TextBox()
        ValueBox27 = New TextBox()
        ValueBox28 = New TextBox()
        ValueBox29 = New TextBox()
        ValueBox30 = New TextBox()
        ValueBox31 = New TextBox()
        ValueBox32 = New TextBox()
        ValueBox33 = New TextBox()
        ValueBox34 = New TextBox()
        ValueBox35 = New TextBox()
        ValueBox36 = New TextBox()
        ValueBox37 = New TextBox()
        ValueBox38 = New TextBox()
        ValueBox39 = New TextBox()
        ValueBox40 = New TextBox()
        txtOutlineLength = New TextBox()
        txtSection1 = New TextBox()
        txtSection2 = New TextBox()
        txtSection3 = New TextBox()
        txtSection4 = New TextBox()
        txtSection6 = New TextBox()
        txtSection7 = New TextBox()
        CommandLayout = New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True}
        CommandLayout.Controls.AddRange(New Control() {updimb, ReverseOnCheckBox, ReverseOffCheckBox, chkDisplayMode, chkPreviewFlag, TransitionPlanesCheckBox, GridModeFavoritesCheckBox, chkBrowser, cbLayerFullLast1_Favorites, cbLayerComponent_Favorites, cbLayerInsert_Favorites, cbLayerLastFavorites, ClippingTrackBar, trkTransparencyFullLast, trkTransparencyInsert, trkTransparencyComponent, trkTransparencyLast, OpenPanelButton, SettingsValue, btnDisplayMode, btnShoemaker, btnScan, btnInsert, btnShoemakerLayer, btnDefaultShoeMaker, btnScanLayer, btnInsertLayer, ComponentLayerButton, btnTransferLastdeltaX, btnTransferLastToInsert, btnLengthShoe, btnSectionMode, btnToggleBrowser, SelectPointsButton, btnResetMorph, favoriteListLabel, favoriteListComboBox, GroupSelectFavorites, ActionButton2, ActionButton3, OptionCheck1, OptionCheck2, OptionCheck3, OptionCheck4, OptionCheck5, OptionCheck6, OptionCheck7, OptionCheck8, OptionCheck9, OptionCheck10, OptionCheck11, StatusLabel1, ValueBox1, ValueBox2, ValueBox3, ValueBox4, ValueBox5, ValueBox6, ValueBox7, ValueBox8, ValueBox9, ValueBox10, ValueBox11, ValueBox12, ValueBox13, ValueBox14, ValueBox15})
        ' The foot's measures (ValueBox15-27), shown by the foot import and measurement steps, and the scan layer's name (ValueBox28).
        CommandLayout.Controls.AddRange(New Control() {ValueBox16, ValueBox17, ValueBox18, ValueBox19, ValueBox20, ValueBox21, ValueBox22, ValueBox23, ValueBox24, ValueBox25, ValueBox26, ValueBox27, ValueBox28})
        ' The last's measures 1-12 (ValueBox29-40), its outline length and its sections' lengths, shown by the vacuum form.
        CommandLayout.Controls.AddRange(New Control() {ValueBox29, ValueBox30, ValueBox31, ValueBox32, ValueBox33, ValueBox34, ValueBox35, ValueBox36, ValueBox37, ValueBox38, ValueBox39, ValueBox40, txtOutlineLength, txtSection1, txtSection2, txtSection3, txtSection4, txtSection6, txtSection7})
        ' Each remaining click handler gets a button of its own, labelled with the handler's name.
        For Each handler As EventHandler In New EventHandler() {AddressOf cmbEditCurve_Click, AddressOf OnPointCommandClick, AddressOf OnLineCommandClick, AddressOf OnArcCommandClick, AddressOf OnCircleCommandClick, AddressOf OnSplineCommandClick, AddressOf OnSettingsCommandClick, AddressOf OnMeshCommandClick, AddressOf OnSurfaceCommandClick, AddressOf OnSolidCommandClick, AddressOf OnTextCommandClick, AddressOf OnDimensionCommandClick, AddressOf OnLayerCommandClick, AddressOf OnViewCommandClick, AddressOf OnBlockCommandClick, AddressOf OnExportCommandClick, AddressOf OnImportCommandClick, AddressOf OnPrintCommandClick, AddressOf OnCloseCommandClick, AddressOf ApplyMorphLayerState, AddressOf ShutdownPreviewTools, AddressOf RaiseNotificationOne, AddressOf RaiseNotificationTwo, AddressOf RaiseNotificationThree, AddressOf ApplyMorphSettings, AddressOf RaiseNotificationFour, AddressOf RaiseNotificationFive, AddressOf RaiseNotificationSix, AddressOf ResetPanelState, AddressOf ToggleShoemakerPanelAlt, AddressOf RunFirstCommand, AddressOf RunSecondCommand, AddressOf RunThirdCommand, AddressOf RunFourthCommand, AddressOf RunFifthCommand, AddressOf RunSixthCommand, AddressOf RunSeventhCommand, AddressOf ShowFirstNotice, AddressOf ShowSecondNotice, AddressOf ValidateAndNotify, AddressOf ShowThirdNotice, AddressOf ShowFourthNotice, AddressOf ShowFifthNotice, AddressOf ShowSixthNotice, AddressOf OnNoOpClick}
            Dim commandButton As New Button() With {.Text = handler.Method.Name, .AutoSize = True}
            AddHandler commandButton.Click, handler
            CommandLayout.Controls.Add(commandButton)
        Next
        AddHandler btnShoemaker.Click, AddressOf ToggleShoemakerPanel
        AddHandler btnDisplayMode.Click, AddressOf ApplyDisplayMode
        AddHandler btnResetMorph.Click, AddressOf ResetMorphLayerState
        AddHandler trkTransparencyFullLast.Scroll, AddressOf SyncPanelStateA
        AddHandler trkTransparencyInsert.Scroll, AddressOf SyncPanelStateB
        AddHandler trkTransparencyComponent.Scroll, AddressOf SyncPanelStateC
        AddHandler trkTransparencyLast.Scroll, AddressOf SyncPanelStateD
        AddHandler chkPreviewFlag.CheckedChanged, AddressOf ApplyPreviewFlag
        AddHandler ClippingTrackBar.Scroll, AddressOf UpdateClippingPlanes
        AddHandler updimb.CheckedChanged, AddressOf UpdateClippingPlanes
        AddHandler ReverseOnCheckBox.CheckedChanged, AddressOf UpdateClippingPlanes
        AddHandler ReverseOffCheckBox.CheckedChanged, AddressOf UpdateClippingPlanes
        AddHandler ActionButton2.Click, AddressOf ShowOptionsDialog
        AddHandler ActionButton3.Click, AddressOf ShowPrintDialog
        AddHandler OptionCheck1.CheckedChanged, AddressOf RunMorphCommandOne
        AddHandler OptionCheck2.CheckedChanged, AddressOf RunMorphCommandTwo
        AddHandler OptionCheck3.CheckedChanged, AddressOf RunMorphCommandThree
        AddHandler OptionCheck4.CheckedChanged, AddressOf RunMorphCommandFour
        AddHandler OptionCheck5.CheckedChanged, AddressOf RunMorphCommandFive
        AddHandler OptionCheck6.CheckedChanged, AddressOf RunMorphCommandSix
        AddHandler OptionCheck8.Click, AddressOf CreateFirstLayer
        AddHandler OptionCheck9.Click, AddressOf CreateSecondLayer
        AddHandler OptionCheck10.Click, AddressOf CreateThirdLayer
        AddHandler OptionCheck11.Click, AddressOf ValidateLayerSelection
        Controls.Add(CommandLayout)
    End Sub
End Class
