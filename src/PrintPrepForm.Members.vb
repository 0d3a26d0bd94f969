' Members of PrintPrepForm that no file declares (DESIGN.md, "Members that exist nowhere").
Partial Public Class PrintPrepForm

    ' The controls that the handlers of PrintPrepForm.RunSequences, .PrintSetupHandlers, .ValidatePrintSettings and
    ' PrintPrepFormUI use by name and that no designer file declares.
    Friend WithEvents chkUseDefaults As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckedChanged on chkSettings runs RunSettingsSequence, attached in OnLoad. The event fires
    ''' on every change of Checked, from a click or from code, so a handler that sets
    ''' chkSettings.Checked itself starts the sequence again. BuildLayout places it on the scrolling
    ''' root panel directly after chkUseDefaults, keeping the order these fields are declared in.
    ''' </summary>
    Friend WithEvents chkSettings As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' chkOptions works like chkSettings but runs RunOptionsSequence, and any change of Checked
    ''' from code raises it too. It sits on root next to chkSettings.
    ''' </summary>
    Friend WithEvents chkOptions As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' OnLoad attaches no handler to chkOptionFlag, so its state counts only where other code reads
    ''' Checked. It is placed on root after chkOptions.
    ''' </summary>
    Friend WithEvents chkOptionFlag As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ctlOption1 to ctlOption6 are six check boxes placed one after another on root, right after
    ''' chkOptionFlag. None of them gets a handler in OnLoad, so ticking one runs nothing by itself.
    ''' </summary>
    Friend WithEvents ctlOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlOption4 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlOption5 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlOption6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' txtColumns, txtRows and txtSpacing hold plain text. BuildLayout sets only their Name, so any
    ''' number a handler takes from them has to be parsed out of Text, and the text can be anything
    ''' the user types.
    ''' </summary>
    Friend WithEvents txtColumns As System.Windows.Forms.TextBox
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents txtSpacing As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From txtParamA through txtOptionD the text boxes sit on root in this order, ahead of the
    ''' panel that holds the rdoLayout buttons. No handler is attached to any of them, so an edit
    ''' takes effect only when some handler reads the box.
    ''' </summary>
    Friend WithEvents txtParamA As System.Windows.Forms.TextBox
    Friend WithEvents txtParamB As System.Windows.Forms.TextBox
    Friend WithEvents txtParamC As System.Windows.Forms.TextBox
    Friend WithEvents txtParamD As System.Windows.Forms.TextBox
    Friend WithEvents txtBottomA As System.Windows.Forms.TextBox
    Friend WithEvents txtBottomB As System.Windows.Forms.TextBox
    Friend WithEvents txtBottomC As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingA As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingB As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingC As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingD As System.Windows.Forms.TextBox
    Friend WithEvents txtOptionA As System.Windows.Forms.TextBox
    Friend WithEvents txtOptionB As System.Windows.Forms.TextBox
    Friend WithEvents txtOptionC As System.Windows.Forms.TextBox
    Friend WithEvents txtOptionD As System.Windows.Forms.TextBox
    ''' <summary>
    ''' rdoLayout1 to rdoLayout3 share the stem "rdoLayout", so AddToGroup puts all three in one
    ''' panel and checking one clears the others. Each one runs RunPageLayoutSequence on
    ''' CheckedChanged. Moving the choice from rdoLayout1 to rdoLayout2 therefore runs it twice,
    ''' once for the button that loses Checked and once for the one that gains it.
    ''' </summary>
    Friend WithEvents rdoLayout1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLayout2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLayout3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' grpSettings and grpOptions are added to root as empty group boxes. BuildLayout puts no
    ''' control inside either, and the radio buttons near them go into stem panels instead.
    ''' </summary>
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' lblOptionA and lblOptionB get only a Name here, so any caption they show has to be set by
    ''' other code.
    ''' </summary>
    Friend WithEvents lblOptionA As System.Windows.Forms.Label
    Friend WithEvents lblOptionB As System.Windows.Forms.Label
    ''' <summary>
    ''' ButtonEditArchHeight through ButtonEditWidth are six buttons with no Click handler attached
    ''' in OnLoad. They follow lblOptionB on root in this order.
    ''' </summary>
    Friend WithEvents ButtonEditArchHeight As System.Windows.Forms.Button
    Friend WithEvents ButtonEditHeelCup As System.Windows.Forms.Button
    Friend WithEvents ButtonEditHeelHeight As System.Windows.Forms.Button
    Friend WithEvents ButtonEditThickness As System.Windows.Forms.Button
    Friend WithEvents ButtonEditToeSpring As System.Windows.Forms.Button
    Friend WithEvents ButtonEditWidth As System.Windows.Forms.Button
    ''' <summary>
    ''' ButtonSizeDown, ButtonSizeReset and ButtonSizeUp also get no handler in OnLoad. On root they
    ''' come straight after ButtonEditWidth.
    ''' </summary>
    Friend WithEvents ButtonSizeDown As System.Windows.Forms.Button
    Friend WithEvents ButtonSizeReset As System.Windows.Forms.Button
    Friend WithEvents ButtonSizeUp As System.Windows.Forms.Button
    ''' <summary>
    ''' Of the eight check boxes from CheckCustomOffset to CheckUseOffset, OnLoad wires only
    ''' CheckUseModel. The other seven matter only where code reads their Checked values.
    ''' </summary>
    Friend WithEvents CheckCustomOffset As System.Windows.Forms.CheckBox
    Friend WithEvents CheckEngrave As System.Windows.Forms.CheckBox
    Friend WithEvents CheckHeelPad As System.Windows.Forms.CheckBox
    Friend WithEvents CheckLockValues As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPreview As System.Windows.Forms.CheckBox
    Friend WithEvents CheckShowDetails As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Every change of CheckUseModel.Checked runs OnPrintSetupRefresh, including changes made from
    ''' code during setup.
    ''' </summary>
    Friend WithEvents CheckUseModel As System.Windows.Forms.CheckBox
    Friend WithEvents CheckUseOffset As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RadioBaseCover1 to RadioBaseCover5 share the stem "RadioBaseCover" and land in one panel, so
    ''' at most one of the five can be checked. The panel comes into root after CheckUseOffset.
    ''' </summary>
    Friend WithEvents RadioBaseCover1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBaseCover2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBaseCover3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBaseCover4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBaseCover5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' RadioCustomSize and RadioSymmetric are each their own stem, so each gets a panel holding one
    ''' button. RadioCustomSize runs OnPageLayoutChanged on CheckedChanged. A user click can check
    ''' it but cannot clear it, because no sibling shares its panel, so the unchecked transition
    ''' reaches that handler only when code sets Checked to False.
    ''' </summary>
    Friend WithEvents RadioCustomSize As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSymmetric As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The RadioTopCover buttons form a panel separate from the RadioBaseCover one. One base cover
    ''' and one top cover can therefore be checked at the same time, for example RadioBaseCover2
    ''' together with RadioTopCover4.
    ''' </summary>
    Friend WithEvents RadioTopCover1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTopCover2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTopCover3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTopCover4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTopCover5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' TextArchHeight through TextWidth are eleven text boxes placed on root after the
    ''' RadioTopCover panel, in alphabetical declaration order. OnLoad attaches nothing to them.
    ''' </summary>
    Friend WithEvents TextArchHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextHeelCup As System.Windows.Forms.TextBox
    Friend WithEvents TextHeelHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextMargin As System.Windows.Forms.TextBox
    Friend WithEvents TextOffset As System.Windows.Forms.TextBox
    Friend WithEvents TextPatientName As System.Windows.Forms.TextBox
    Friend WithEvents TextQuantity As System.Windows.Forms.TextBox
    Friend WithEvents TextSize As System.Windows.Forms.TextBox
    Friend WithEvents TextThickness As System.Windows.Forms.TextBox
    Friend WithEvents TextToeSpring As System.Windows.Forms.TextBox
    Friend WithEvents TextWidth As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ButtonPrintOptions is placed on root after TextWidth and gets no Click handler in OnLoad.
    ''' </summary>
    Friend WithEvents ButtonPrintOptions As System.Windows.Forms.Button
    ''' <summary>
    ''' SyncEnabledState runs on every change of CheckBoxEnableOptions.Checked.
    ''' </summary>
    Friend WithEvents CheckBoxEnableOptions As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBoxUseDefaultPrinter gets two CheckedChanged handlers. They run in the order OnLoad
    ''' adds them, SyncPrintOptionState first and ConfigurePrinter second, so ConfigurePrinter
    ''' already sees whatever the first one changed. If SyncPrintOptionState throws,
    ''' ConfigurePrinter does not run for that change.
    ''' </summary>
    Friend WithEvents CheckBoxUseDefaultPrinter As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GroupBoxOptions stays empty. The RadioButtonOption buttons placed after it go into their own
    ''' stem panel, not into this group box.
    ''' </summary>
    Friend WithEvents GroupBoxOptions As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' BuildLayout leaves NumericUpDownPrintValue at the library defaults: Minimum 0, Maximum 100,
    ''' Increment 1 and DecimalPlaces 0. Its Value therefore stays whole and within 0 to 100, and
    ''' setting Value to 150 from code throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NumericUpDownPrintValue As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' RadioButtonOption1 to RadioButtonOption5 share one stem and one panel, so they exclude one
    ''' another. OnLoad wires none of them.
    ''' </summary>
    Friend WithEvents RadioButtonOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOption2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOption4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOption5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' TextBoxPrinterName is a plain text box placed on root after the RadioButtonOption panel. No
    ''' handler reads it on change.
    ''' </summary>
    Friend WithEvents TextBoxPrinterName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' BuildLayout adds no items to these five combo boxes. With the default DropDownStyle of
    ''' DropDown the user can type free text, and SelectedIndex stays at -1 until an item exists and
    ''' is chosen.
    ''' </summary>
    Friend WithEvents ComboBoxZNotW3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxZNotW5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxZNotW6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxZNotW7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxZS As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' chkOption1 to chkOption5 are separate from ctlOption1 to ctlOption6 and come later on root,
    ''' after ComboBoxZS. None has a handler.
    ''' </summary>
    Friend WithEvents chkOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Every opt-prefixed name from optFixedDotSize to optToneCurveManualNotChecked is passed to
    ''' AddToGroup as its own stem. Each of these sixteen buttons therefore gets a one-button panel,
    ''' placed on root in declaration order.
    ''' </summary>
    Friend WithEvents optFixedDotSize As System.Windows.Forms.RadioButton
    Friend WithEvents optNotFixedDotSize As System.Windows.Forms.RadioButton
    Friend WithEvents optInvertDriverSave As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' optPresetA and optPresetB both run LoadPrintOptions on CheckedChanged. The handler cannot
    ''' tell the two apart from the event alone; it has to look at the sender or at the two Checked
    ''' values.
    ''' </summary>
    Friend WithEvents optPresetA As System.Windows.Forms.RadioButton
    Friend WithEvents optPresetB As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' ValidatePrintInputs runs whenever optPrimaryMode.Checked changes, whether it turns on or
    ''' off.
    ''' </summary>
    Friend WithEvents optPrimaryMode As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintHalfTonePattern As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintHalfTonePatternNotChecked As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintPSharp As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintPSharpAlg As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Of the sharpness options, only optPrintPSharpAlgError has a handler: ResetPrintDefaults runs
    ''' on every change of its Checked state.
    ''' </summary>
    Friend WithEvents optPrintPSharpAlgError As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintPSmooth As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintPreviewWithFlash As System.Windows.Forms.RadioButton
    Friend WithEvents optSavePSharp As System.Windows.Forms.RadioButton
    Friend WithEvents optToneCurveManual As System.Windows.Forms.RadioButton
    Friend WithEvents optToneCurveManualNotChecked As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Wj150 and Wj400 share the stem "Wj", SI450 and SI600 share "SI", and Tt610 and Tt680 share
    ''' "Tt". That gives three two-button panels, each pair exclusive within itself. Iij is a stem
    ''' of its own and sits alone.
    ''' </summary>
    Friend WithEvents Wj150 As System.Windows.Forms.RadioButton
    Friend WithEvents Wj400 As System.Windows.Forms.RadioButton
    Friend WithEvents SI450 As System.Windows.Forms.RadioButton
    Friend WithEvents SI600 As System.Windows.Forms.RadioButton
    Friend WithEvents Tt610 As System.Windows.Forms.RadioButton
    Friend WithEvents Tt680 As System.Windows.Forms.RadioButton
    Friend WithEvents Iij As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' SaveS is placed on root right after the panel holding Iij and gets no handler.
    ''' </summary>
    Friend WithEvents SaveS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txt2 to txt7 follow SaveS on root in this order.
    ''' </summary>
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtPC1H comes after txt7 on root and is not wired to any event.
    ''' </summary>
    Friend WithEvents txtPC1H As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtExtraValue1 to txtExtraValue4 sit between txtPC1H and the txtParameter boxes on root.
    ''' </summary>
    Friend WithEvents txtExtraValue1 As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraValue4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The txtParameter boxes are placed in the order declared here, which is also their order in
    ''' the root flow.
    ''' </summary>
    Friend WithEvents txtParameter1 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter2 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter3 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter5 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter6 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter7 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter8 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter9 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter10 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter11 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter12 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter13 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter14 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter15 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter16 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter17 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter18 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter19 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter20 As System.Windows.Forms.TextBox
    Friend WithEvents txtParameter21 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtValue1 to txtValue7 are the last controls BuildLayout puts on root, so they appear at the
    ''' end of the scrolling flow.
    ''' </summary>
    Friend WithEvents txtValue1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue4 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue5 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue6 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue7 As System.Windows.Forms.TextBox

    ' The form's layout, which FormLayout.Apply runs from the constructor (no designer
    ' file of the form holds one). Every control the form's files declare is made, in the order
    ' they declare them; the tab pages go on the first tab control, each group of option buttons
    ' (one name stem) in a panel of its own, everything else on one scrolling panel.
    Friend Sub BuildLayout()
        ' Each control is created with a Name equal to its field name, so a lookup by Name, such
        ' as Controls.Find, returns the same object the field holds. BuildLayout creates every
        ' control before it places any, so AddToGroup and TabPages.Add never receive a field that
        ' is still Nothing.
        Me.PrintPrepButton22 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton22"}
        Me.PrintPrepTextBox311 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox311"}
        Me.PrintPrepTextBox411 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox411"}
        ' BuildLayout assigns no Text to labels, so a label shows nothing until other code sets
        ' its caption.
        Me.PrintPrepLabel5 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel5"}
        Me.PrintPrepLabel63 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel63"}
        Me.PrintPrepTextBox73 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox73"}
        Me.PrintPrepTextBox83 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox83"}
        Me.PrintPrepTextBox93 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox93"}
        Me.PrintPrepTextBox103 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox103"}
        Me.PrintPrepLabel113 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel113"}
        Me.PrintPrepLabel123 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel123"}
        Me.PrintPrepLabel133 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel133"}
        Me.PrintPrepLabel143 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel143"}
        Me.PrintPrepLabel153 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel153"}
        Me.PrintPrepLabel163 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel163"}
        Me.PrintPrepLabel173 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel173"}
        Me.PrintPrepLabel183 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel183"}
        Me.PrintPrepTextBox192 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox192"}
        Me.PrintPrepTextBox202 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox202"}
        Me.PrintPrepTextBox212 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox212"}
        Me.PrintPrepTextBox222 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox222"}
        Me.PrintPrepLabel232 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel232"}
        Me.PrintPrepLabel242 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel242"}
        Me.PrintPrepTextBox252 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox252"}
        Me.PrintPrepTextBox262 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox262"}
        Me.PrintPrepLabel272 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel272"}
        Me.PrintPrepLabel282 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel282"}
        Me.PrintPrepLabel292 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel292"}
        Me.PrintPrepTextBox302 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox302"}
        Me.PrintPrepTextBox312 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox312"}
        Me.PrintPrepTextBox322 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox322"}
        Me.PrintPrepTextBox332 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox332"}
        Me.PrintPrepLabel342 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel342"}
        Me.PrintPrepLabel352 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel352"}
        Me.PrintPrepLabel362 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel362"}
        Me.PrintPrepLabel372 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel372"}
        Me.PrintPrepTextBox382 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox382"}
        Me.PrintPrepLabel392 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel392"}
        Me.PrintPrepTextBox402 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox402"}
        Me.PrintPrepLabel412 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel412"}
        Me.PrintPrepTextBox422 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox422"}
        Me.PrintPrepLabel432 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel432"}
        Me.PrintPrepTextBox442 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox442"}
        Me.PrintPrepLabel452 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel452"}
        Me.PrintPrepLabel462 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel462"}
        Me.PrintPrepLabel472 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel472"}
        Me.PrintPrepLabel482 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel482"}
        Me.PrintPrepTextBox492 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox492"}
        Me.PrintPrepTextBox502 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox502"}
        Me.PrintPrepTextBox512 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox512"}
        Me.PrintPrepTextBox522 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox522"}
        Me.PrintPrepLabel532 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel532"}
        Me.PrintPrepLabel542 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel542"}
        Me.PrintPrepLabel552 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel552"}
        Me.PrintPrepLabel562 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel562"}
        Me.PrintPrepTextBox57 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox57"}
        Me.PrintPrepTextBox58 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox58"}
        Me.PrintPrepTextBox59 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox59"}
        Me.PrintPrepTextBox60 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox60"}
        Me.PrintPrepLabel61 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel61"}
        Me.PrintPrepCheckBox62 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox62"}
        Me.PrintPrepLabel632 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel632"}
        Me.PrintPrepTextBox64 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox64"}
        Me.PrintPrepLabel65 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel65"}
        Me.PrintPrepTextBox66 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox66"}
        ' PrintPrepTabControl67 is the only tab control that receives pages. All twenty tab pages
        ' are added to it, and each page's index follows the order of the Add calls.
        Me.PrintPrepTabControl67 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl67"}
        ' PrintPrepTabPage68 and PrintPrepTabPage69 are added first and become pages 0 and 1.
        Me.PrintPrepTabPage68 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage68"}
        Me.PrintPrepTabPage69 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage69"}
        Me.PrintPrepButton70 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton70"}
        Me.PrintPrepLabel71 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel71"}
        Me.PrintPrepTextBox722 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox722"}
        Me.PrintPrepTextBox732 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox732"}
        Me.PrintPrepLabel74 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel74"}
        Me.PrintPrepLabel75 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel75"}
        ' PrintPrepPanel76 is an ordinary Panel added to root and left empty. The stem panels
        ' AddToGroup makes are separate FlowLayoutPanels, and the shared radio panel is inserted
        ' right after this one.
        Me.PrintPrepPanel76 = New System.Windows.Forms.Panel() With {.Name = "PrintPrepPanel76"}
        ' PrintPrepRadioButton77 is the first button with the stem "PrintPrepRadioButton" to be
        ' placed, so its AddToGroup call creates the panel that every later PrintPrepRadioButton
        ' joins.
        Me.PrintPrepRadioButton77 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton77"}
        Me.PrintPrepLabel78 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel78"}
        Me.PrintPrepTextBox79 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox79"}
        Me.PrintPrepTextBox80 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox80"}
        Me.PrintPrepLabel81 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel81"}
        Me.PrintPrepLabel822 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel822"}
        Me.PrintPrepTextBox832 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox832"}
        Me.PrintPrepLabel84 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel84"}
        Me.PrintPrepTextBox85 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox85"}
        Me.PrintPrepCheckBox86 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox86"}
        Me.PrintPrepTextBox87 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox87"}
        Me.PrintPrepLabel88 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel88"}
        Me.PrintPrepCheckBox89 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox89"}
        Me.PrintPrepTextBox90 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox90"}
        Me.PrintPrepLabel91 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel91"}
        ' PrintPrepTabControl92 is placed on root but never receives a page. The pages declared
        ' next to it go to PrintPrepTabControl67.
        Me.PrintPrepTabControl92 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl92"}
        ' PrintPrepTabPage93 and PrintPrepTabPage94 become pages 2 and 3 of PrintPrepTabControl67.
        Me.PrintPrepTabPage93 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage93"}
        Me.PrintPrepTabPage94 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage94"}
        Me.PrintPrepTextBox95 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox95"}
        Me.PrintPrepTextBox96 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox96"}
        Me.PrintPrepLabel97 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel97"}
        Me.PrintPrepLabel98 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel98"}
        Me.PrintPrepTextBox99 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox99"}
        Me.PrintPrepLabel100 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel100"}
        Me.PrintPrepTextBox101 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox101"}
        Me.PrintPrepLabel1022 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1022"}
        Me.PrintPrepTextBox1032 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox1032"}
        Me.PrintPrepTextBox104 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox104"}
        Me.PrintPrepLabel105 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel105"}
        Me.PrintPrepLabel106 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel106"}
        Me.PrintPrepTextBox107 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox107"}
        Me.PrintPrepTextBox108 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox108"}
        Me.PrintPrepTextBox109 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox109"}
        Me.PrintPrepTextBox1102 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox1102"}
        Me.PrintPrepLabel111 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel111"}
        Me.PrintPrepLabel1122 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1122"}
        Me.PrintPrepLabel1132 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1132"}
        Me.PrintPrepLabel114 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel114"}
        Me.PrintPrepTextBox115 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox115"}
        Me.PrintPrepLabel116 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel116"}
        Me.PrintPrepTextBox117 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox117"}
        Me.PrintPrepTextBox118 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox118"}
        Me.PrintPrepLabel119 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel119"}
        Me.PrintPrepLabel120 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel120"}
        Me.PrintPrepTextBox121 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox121"}
        Me.PrintPrepTextBox1222 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox1222"}
        Me.PrintPrepTextBox123 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox123"}
        Me.PrintPrepLabel124 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel124"}
        Me.PrintPrepLabel125 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel125"}
        Me.PrintPrepLabel126 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel126"}
        Me.PrintPrepButton127 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton127"}
        Me.PrintPrepTextBox128 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox128"}
        Me.PrintPrepLabel129 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel129"}
        Me.PrintPrepRadioButton130 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton130"}
        Me.PrintPrepRadioButton131 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton131"}
        Me.PrintPrepTextBox1322 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox1322"}
        Me.PrintPrepLabel1332 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1332"}
        Me.PrintPrepTextBox134 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox134"}
        Me.PrintPrepLabel135 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel135"}
        Me.PrintPrepTextBox136 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox136"}
        Me.PrintPrepLabel137 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel137"}
        Me.PrintPrepLabel138 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel138"}
        Me.PrintPrepTextBox139 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox139"}
        Me.PrintPrepLabel140 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel140"}
        Me.PrintPrepTextBox141 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox141"}
        Me.PrintPrepLabel1422 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1422"}
        Me.PrintPrepRadioButton143 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton143"}
        Me.PrintPrepRadioButton144 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton144"}
        Me.PrintPrepCheckBox145 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox145"}
        Me.PrintPrepRadioButton146 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton146"}
        Me.PrintPrepButton147 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton147"}
        Me.PrintPrepLabel148 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel148"}
        Me.PrintPrepTextBox149 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox149"}
        Me.PrintPrepLabel150 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel150"}
        ' PrintPrepGroupBox151 stays empty. PrintPrepRadioButton152 and PrintPrepRadioButton153
        ' are created right after it but are placed in the shared radio panel.
        Me.PrintPrepGroupBox151 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox151"}
        Me.PrintPrepRadioButton152 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton152"}
        Me.PrintPrepRadioButton153 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton153"}
        Me.PrintPrepGroupBox154 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox154"}
        Me.PrintPrepLabel155 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel155"}
        Me.PrintPrepTextBox156 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox156"}
        Me.PrintPrepTextBox157 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox157"}
        Me.PrintPrepLabel158 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel158"}
        Me.PrintPrepRadioButton159 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton159"}
        Me.PrintPrepTextBox160 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox160"}
        Me.PrintPrepLabel161 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel161"}
        Me.PrintPrepCheckBox162 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox162"}
        ' PrintPrepPanel163 is another empty Panel on root. The two radio buttons after it also go
        ' into the shared panel.
        Me.PrintPrepPanel163 = New System.Windows.Forms.Panel() With {.Name = "PrintPrepPanel163"}
        Me.PrintPrepRadioButton164 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton164"}
        Me.PrintPrepRadioButton165 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton165"}
        Me.PrintPrepLabel166 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel166"}
        ' PrintPrepTabPage167 becomes page 4.
        Me.PrintPrepTabPage167 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage167"}
        Me.PrintPrepLabel168 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel168"}
        Me.PrintPrepTextBox169 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox169"}
        Me.PrintPrepLabel170 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel170"}
        Me.PrintPrepTextBox171 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox171"}
        Me.PrintPrepLabel1722 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1722"}
        Me.PrintPrepTextBox173 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox173"}
        Me.PrintPrepButton174 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton174"}
        ' PrintPrepTabPage175 becomes page 5.
        Me.PrintPrepTabPage175 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage175"}
        Me.PrintPrepButton176 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton176"}
        Me.PrintPrepCheckBox177 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox177"}
        Me.PrintPrepGroupBox178 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox178"}
        Me.PrintPrepRadioButton179 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton179"}
        Me.PrintPrepRadioButton180 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton180"}
        Me.PrintPrepRadioButton181 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton181"}
        Me.PrintPrepCheckBox182 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox182"}
        Me.PrintPrepCheckBox183 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox183"}
        Me.PrintPrepLabel184 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel184"}
        Me.PrintPrepTextBox185 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox185"}
        Me.PrintPrepLabel186 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel186"}
        Me.PrintPrepTextBox187 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox187"}
        Me.PrintPrepLabel188 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel188"}
        Me.PrintPrepTextBox189 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox189"}
        Me.PrintPrepTextBox190 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox190"}
        Me.PrintPrepLabel191 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel191"}
        ' PrintPrepTabPage192 becomes page 6. PrintPrepTabControl193, created next, gets no pages,
        ' and PrintPrepTabPage194 becomes page 7 of PrintPrepTabControl67.
        Me.PrintPrepTabPage192 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage192"}
        Me.PrintPrepTabControl193 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl193"}
        Me.PrintPrepTabPage194 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage194"}
        Me.PrintPrepTextBox195 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox195"}
        Me.PrintPrepGroupBox196 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox196"}
        Me.PrintPrepRadioButton197 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton197"}
        Me.PrintPrepRadioButton198 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton198"}
        Me.PrintPrepRadioButton199 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton199"}
        Me.PrintPrepRadioButton200 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton200"}
        Me.PrintPrepRadioButton201 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton201"}
        Me.PrintPrepButton202 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton202"}
        Me.PrintPrepGroupBox203 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox203"}
        Me.PrintPrepRadioButton204 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton204"}
        Me.PrintPrepRadioButton205 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton205"}
        Me.PrintPrepRadioButton206 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton206"}
        Me.PrintPrepRadioButton207 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton207"}
        Me.PrintPrepRadioButton208 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton208"}
        Me.PrintPrepLabel209 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel209"}
        ' PrintPrepTabPage210 becomes page 8.
        Me.PrintPrepTabPage210 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage210"}
        Me.PrintPrepTextBox211 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox211"}
        Me.PrintPrepButton212 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton212"}
        Me.PrintPrepGroupBox213 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox213"}
        Me.PrintPrepRadioButton214 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton214"}
        Me.PrintPrepRadioButton215 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton215"}
        Me.PrintPrepRadioButton216 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton216"}
        Me.PrintPrepRadioButton217 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton217"}
        Me.PrintPrepRadioButton218 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton218"}
        Me.PrintPrepLabel219 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel219"}
        Me.PrintPrepLabel220 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel220"}
        Me.PrintPrepTextBox221 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox221"}
        Me.PrintPrepRadioButton222 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton222"}
        Me.PrintPrepRadioButton223 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton223"}
        Me.PrintPrepTextBox224 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox224"}
        Me.PrintPrepLabel225 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel225"}
        Me.PrintPrepTextBox226 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox226"}
        Me.PrintPrepLabel227 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel227"}
        Me.PrintPrepTextBox228 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox228"}
        Me.PrintPrepLabel229 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel229"}
        Me.PrintPrepLabel230 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel230"}
        Me.PrintPrepTextBox231 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox231"}
        Me.PrintPrepCheckBox232 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox232"}
        Me.PrintPrepRadioButton233 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton233"}
        Me.PrintPrepRadioButton234 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton234"}
        Me.PrintPrepRadioButton235 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton235"}
        Me.PrintPrepCheckBox236 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox236"}
        Me.PrintPrepTextBox237 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox237"}
        Me.PrintPrepLabel238 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel238"}
        Me.PrintPrepTextBox239 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox239"}
        Me.PrintPrepLabel240 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel240"}
        ' Clicking the link on PrintPrepLinkLabel241 raises LinkClicked, which runs
        ' OpenLinkInBrowser.
        Me.PrintPrepLinkLabel241 = New System.Windows.Forms.LinkLabel() With {.Name = "PrintPrepLinkLabel241"}
        Me.PrintPrepGroupBox242 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox242"}
        Me.PrintPrepRadioButton243 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton243"}
        Me.PrintPrepRadioButton244 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton244"}
        Me.PrintPrepCheckBox245 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox245"}
        Me.PrintPrepCheckBox246 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox246"}
        ' PrintPrepTabPage247 becomes page 9.
        Me.PrintPrepTabPage247 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage247"}
        Me.PrintPrepButton248 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton248"}
        Me.PrintPrepLabel249 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel249"}
        Me.PrintPrepTextBox250 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox250"}
        Me.PrintPrepCheckBox251 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox251"}
        Me.PrintPrepCheckBox252 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox252"}
        Me.PrintPrepTextBox253 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox253"}
        Me.PrintPrepCheckBox254 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox254"}
        Me.PrintPrepCheckBox255 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox255"}
        Me.PrintPrepCheckBox256 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox256"}
        Me.PrintPrepRadioButton257 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton257"}
        Me.PrintPrepRadioButton258 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton258"}
        ' PrimaryButton's Click runs ApplyPrintPreferences.
        Me.PrimaryButton = New System.Windows.Forms.Button() With {.Name = "PrimaryButton"}
        Me.PrintPrepTextBox1 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox1"}
        Me.PrintPrepTextBox2 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox2"}
        Me.PrintPrepLabel1 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel1"}
        Me.PrintPrepLabel2 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel2"}
        Me.PrintPrepTextBox3 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox3"}
        Me.PrintPrepTextBox4 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox4"}
        Me.PrintPrepTextBox5 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox5"}
        Me.PrintPrepTextBox6 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox6"}
        Me.PrintPrepLabel3 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel3"}
        Me.PrintPrepLabel4 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel4"}
        Me.PrintPrepLabel6 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel6"}
        Me.PrintPrepLabel7 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel7"}
        Me.PrintPrepLabel8 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel8"}
        Me.PrintPrepLabel9 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel9"}
        Me.PrintPrepLabel10 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel10"}
        Me.PrintPrepTextBox7 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox7"}
        Me.PrintPrepTextBox8 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox8"}
        Me.PrintPrepTextBox9 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox9"}
        Me.PrintPrepTextBox10 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox10"}
        Me.PrintPrepLabel11 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel11"}
        Me.PrintPrepLabel12 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel12"}
        Me.PrintPrepTextBox11 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox11"}
        Me.PrintPrepTextBox12 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox12"}
        Me.PrintPrepLabel13 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel13"}
        Me.PrintPrepLabel14 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel14"}
        Me.PrintPrepLabel15 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel15"}
        Me.PrintPrepTextBox13 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox13"}
        Me.PrintPrepTextBox14 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox14"}
        Me.PrintPrepTextBox15 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox15"}
        Me.PrintPrepTextBox16 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox16"}
        Me.PrintPrepLabel16 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel16"}
        Me.PrintPrepLabel17 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel17"}
        Me.PrintPrepLabel18 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel18"}
        Me.PrintPrepLabel19 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel19"}
        Me.PrintPrepTextBox17 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox17"}
        Me.PrintPrepLabel20 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel20"}
        Me.PrintPrepTextBox18 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox18"}
        Me.PrintPrepLabel21 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel21"}
        Me.PrintPrepTextBox19 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox19"}
        Me.PrintPrepLabel22 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel22"}
        Me.PrintPrepTextBox20 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox20"}
        Me.PrintPrepLabel23 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel23"}
        Me.PrintPrepLabel24 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel24"}
        Me.PrintPrepLabel25 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel25"}
        Me.PrintPrepLabel26 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel26"}
        Me.PrintPrepTextBox21 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox21"}
        Me.PrintPrepTextBox22 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox22"}
        Me.PrintPrepTextBox23 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox23"}
        Me.PrintPrepTextBox24 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox24"}
        Me.PrintPrepLabel27 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel27"}
        Me.PrintPrepLabel28 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel28"}
        Me.PrintPrepLabel29 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel29"}
        Me.PrintPrepLabel30 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel30"}
        Me.PrintPrepTextBox25 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox25"}
        Me.PrintPrepTextBox26 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox26"}
        Me.PrintPrepTextBox27 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox27"}
        Me.PrintPrepTextBox28 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox28"}
        Me.PrintPrepLabel31 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel31"}
        Me.PrintPrepCheckBox1 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox1"}
        Me.PrintPrepLabel32 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel32"}
        Me.PrintPrepTextBox29 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox29"}
        Me.PrintPrepLabel33 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel33"}
        Me.PrintPrepTextBox30 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox30"}
        ' PrintPrepTabControl1 stays empty. PrintPrepTabPage1 and PrintPrepTabPage2 become pages
        ' 10 and 11 of PrintPrepTabControl67.
        Me.PrintPrepTabControl1 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl1"}
        Me.PrintPrepTabPage1 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage1"}
        Me.PrintPrepTabPage2 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage2"}
        ' SecondaryButton gets no Click handler in OnLoad.
        Me.SecondaryButton = New System.Windows.Forms.Button() With {.Name = "SecondaryButton"}
        Me.PrintPrepLabel34 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel34"}
        Me.PrintPrepTextBox31 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox31"}
        Me.PrintPrepTextBox32 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox32"}
        Me.PrintPrepLabel35 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel35"}
        Me.PrintPrepLabel36 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel36"}
        Me.PrintPrepPanel1 = New System.Windows.Forms.Panel() With {.Name = "PrintPrepPanel1"}
        Me.PrintPrepRadioButton1 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton1"}
        Me.PrintPrepLabel37 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel37"}
        Me.PrintPrepTextBox33 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox33"}
        Me.PrintPrepTextBox34 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox34"}
        Me.PrintPrepLabel38 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel38"}
        Me.PrintPrepLabel39 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel39"}
        Me.PrintPrepTextBox35 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox35"}
        Me.PrintPrepLabel40 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel40"}
        Me.PrintPrepTextBox36 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox36"}
        Me.PrintPrepCheckBox2 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox2"}
        Me.PrintPrepTextBox37 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox37"}
        Me.PrintPrepLabel41 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel41"}
        Me.PrintPrepCheckBox3 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox3"}
        Me.PrintPrepTextBox38 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox38"}
        Me.PrintPrepLabel42 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel42"}
        ' PrintPrepTabControl2 stays empty as well, and PrintPrepTabPage3 and PrintPrepTabPage4
        ' become pages 12 and 13.
        Me.PrintPrepTabControl2 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl2"}
        Me.PrintPrepTabPage3 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage3"}
        Me.PrintPrepTabPage4 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage4"}
        Me.PrintPrepTextBox39 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox39"}
        Me.PrintPrepTextBox40 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox40"}
        Me.PrintPrepLabel43 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel43"}
        Me.PrintPrepLabel44 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel44"}
        Me.PrintPrepTextBox41 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox41"}
        Me.PrintPrepLabel45 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel45"}
        Me.PrintPrepTextBox42 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox42"}
        Me.PrintPrepLabel46 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel46"}
        Me.PrintPrepTextBox43 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox43"}
        Me.PrintPrepTextBox44 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox44"}
        Me.PrintPrepLabel47 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel47"}
        Me.PrintPrepLabel48 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel48"}
        Me.PrintPrepTextBox45 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox45"}
        Me.PrintPrepTextBox46 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox46"}
        Me.PrintPrepTextBox47 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox47"}
        Me.PrintPrepTextBox48 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox48"}
        Me.PrintPrepLabel49 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel49"}
        Me.PrintPrepLabel50 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel50"}
        Me.PrintPrepLabel51 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel51"}
        Me.PrintPrepLabel52 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel52"}
        Me.PrintPrepTextBox49 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox49"}
        Me.PrintPrepLabel53 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel53"}
        Me.PrintPrepTextBox50 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox50"}
        Me.PrintPrepTextBox51 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox51"}
        Me.PrintPrepLabel54 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel54"}
        Me.PrintPrepLabel55 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel55"}
        Me.PrintPrepTextBox52 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox52"}
        Me.PrintPrepTextBox53 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox53"}
        Me.PrintPrepTextBox54 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox54"}
        Me.PrintPrepLabel56 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel56"}
        Me.PrintPrepLabel57 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel57"}
        Me.PrintPrepLabel58 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel58"}
        ' Clicking PrintPrepButton1 runs RunExportSequence.
        Me.PrintPrepButton1 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton1"}
        Me.PrintPrepTextBox110 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox110"}
        Me.PrintPrepLabel110 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel110"}
        Me.PrintPrepRadioButton12 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton12"}
        Me.PrintPrepRadioButton2 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton2"}
        Me.PrintPrepTextBox210 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox210"}
        Me.PrintPrepLabel210 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel210"}
        Me.PrintPrepTextBox310 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox310"}
        Me.PrintPrepLabel310 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel310"}
        Me.PrintPrepTextBox410 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox410"}
        Me.PrintPrepLabel410 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel410"}
        Me.PrintPrepLabel59 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel59"}
        Me.PrintPrepTextBox55 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox55"}
        Me.PrintPrepLabel62 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel62"}
        Me.PrintPrepTextBox62 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox62"}
        Me.PrintPrepLabel72 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel72"}
        Me.PrintPrepRadioButton3 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton3"}
        Me.PrintPrepRadioButton4 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton4"}
        Me.PrintPrepCheckBox12 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox12"}
        Me.PrintPrepRadioButton5 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton5"}
        ' Clicking PrintPrepButton2 runs RunPreviewSequence.
        Me.PrintPrepButton2 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton2"}
        Me.PrintPrepLabel82 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel82"}
        Me.PrintPrepTextBox72 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox72"}
        Me.PrintPrepLabel92 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel92"}
        Me.PrintPrepGroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox1"}
        Me.PrintPrepRadioButton6 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton6"}
        Me.PrintPrepRadioButton7 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton7"}
        Me.PrintPrepGroupBox2 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox2"}
        Me.PrintPrepLabel102 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel102"}
        Me.PrintPrepTextBox82 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox82"}
        Me.PrintPrepTextBox92 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox92"}
        Me.PrintPrepLabel112 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel112"}
        Me.PrintPrepRadioButton8 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton8"}
        Me.PrintPrepTextBox102 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox102"}
        Me.PrintPrepLabel122 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel122"}
        Me.PrintPrepCheckBox22 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox22"}
        Me.PrintPrepPanel12 = New System.Windows.Forms.Panel() With {.Name = "PrintPrepPanel12"}
        Me.PrintPrepRadioButton9 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton9"}
        Me.PrintPrepRadioButton10 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton10"}
        Me.PrintPrepLabel132 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel132"}
        ' PrintPrepTabPage12 becomes page 14 and PrintPrepTabPage22 page 15.
        Me.PrintPrepTabPage12 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage12"}
        Me.PrintPrepLabel142 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel142"}
        Me.PrintPrepTextBox112 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox112"}
        Me.PrintPrepLabel152 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel152"}
        Me.PrintPrepTextBox122 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox122"}
        Me.PrintPrepLabel162 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel162"}
        Me.PrintPrepTextBox132 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox132"}
        Me.PrintPrepButton3 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton3"}
        Me.PrintPrepTabPage22 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage22"}
        Me.PrintPrepButton4 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton4"}
        Me.PrintPrepCheckBox32 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox32"}
        Me.PrintPrepGroupBox3 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox3"}
        Me.PrintPrepRadioButton11 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton11"}
        Me.PrintPrepRadioButton122 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton122"}
        Me.PrintPrepRadioButton13 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton13"}
        Me.PrintPrepCheckBox4 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox4"}
        Me.PrintPrepCheckBox5 = New System.Windows.Forms.CheckBox() With {.Name = "PrintPrepCheckBox5"}
        Me.PrintPrepLabel172 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel172"}
        Me.PrintPrepTextBox142 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox142"}
        Me.PrintPrepLabel182 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel182"}
        Me.PrintPrepTextBox152 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox152"}
        Me.PrintPrepLabel192 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel192"}
        Me.PrintPrepTextBox162 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox162"}
        Me.PrintPrepTextBox172 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox172"}
        Me.PrintPrepLabel202 = New System.Windows.Forms.Label() With {.Name = "PrintPrepLabel202"}
        ' PrintPrepTabPage32 becomes page 16. PrintPrepTabControl12 stays empty, and
        ' PrintPrepTabPage42 becomes page 17.
        Me.PrintPrepTabPage32 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage32"}
        Me.PrintPrepTabControl12 = New System.Windows.Forms.TabControl() With {.Name = "PrintPrepTabControl12"}
        Me.PrintPrepTabPage42 = New System.Windows.Forms.TabPage() With {.Name = "PrintPrepTabPage42"}
        Me.PrintPrepTextBox182 = New System.Windows.Forms.TextBox() With {.Name = "PrintPrepTextBox182"}
        Me.PrintPrepGroupBox4 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox4"}
        Me.PrintPrepRadioButton14 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton14"}
        Me.PrintPrepRadioButton15 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton15"}
        Me.PrintPrepRadioButton16 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton16"}
        Me.PrintPrepRadioButton17 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton17"}
        Me.PrintPrepRadioButton18 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton18"}
        Me.PrintPrepButton5 = New System.Windows.Forms.Button() With {.Name = "PrintPrepButton5"}
        Me.PrintPrepGroupBox5 = New System.Windows.Forms.GroupBox() With {.Name = "PrintPrepGroupBox5"}
        Me.PrintPrepRadioButton19 = New System.Windows.Forms.RadioButton() With {.Name = "PrintPrepRadioButton19"}
        ' The four PageRange radio buttons are each passed to AddToGroup under their full name, so
        ' they end up in four separate one-button panels.
        Me.PageRangeAllRadio = New System.Windows.Forms.RadioButton() With {.Name = "PageRangeAllRadio"}
        Me.PageRangeCurrentRadio = New System.Windows.Forms.RadioButton() With {.Name = "PageRangeCurrentRadio"}
        Me.PageRangeSelectionRadio = New System.Windows.Forms.RadioButton() With {.Name = "PageRangeSelectionRadio"}
        Me.PageRangeCustomRadio = New System.Windows.Forms.RadioButton() With {.Name = "PageRangeCustomRadio"}
        Me.PageRangeLabel = New System.Windows.Forms.Label() With {.Name = "PageRangeLabel"}
        ' GeneralTab becomes page 18 and AdvancedTab page 19, the last of the pages numbered 0 to
        ' 19.
        Me.GeneralTab = New System.Windows.Forms.TabPage() With {.Name = "GeneralTab"}
        Me.PageRangeTextBox = New System.Windows.Forms.TextBox() With {.Name = "PageRangeTextBox"}
        Me.BrowseButton = New System.Windows.Forms.Button() With {.Name = "BrowseButton"}
        Me.PageRangeGroup = New System.Windows.Forms.GroupBox() With {.Name = "PageRangeGroup"}
        Me.OrientationPortraitRadio = New System.Windows.Forms.RadioButton() With {.Name = "OrientationPortraitRadio"}
        Me.OrientationLandscapeRadio = New System.Windows.Forms.RadioButton() With {.Name = "OrientationLandscapeRadio"}
        Me.PaperSizeA4Radio = New System.Windows.Forms.RadioButton() With {.Name = "PaperSizeA4Radio"}
        Me.PaperSizeLetterRadio = New System.Windows.Forms.RadioButton() With {.Name = "PaperSizeLetterRadio"}
        Me.PaperSizeLegalRadio = New System.Windows.Forms.RadioButton() With {.Name = "PaperSizeLegalRadio"}
        Me.CopiesLabel = New System.Windows.Forms.Label() With {.Name = "CopiesLabel"}
        Me.ScaleLabel = New System.Windows.Forms.Label() With {.Name = "ScaleLabel"}
        Me.ScaleTextBox = New System.Windows.Forms.TextBox() With {.Name = "ScaleTextBox"}
        Me.ColorModeColorRadio = New System.Windows.Forms.RadioButton() With {.Name = "ColorModeColorRadio"}
        Me.ColorModeGrayscaleRadio = New System.Windows.Forms.RadioButton() With {.Name = "ColorModeGrayscaleRadio"}
        Me.CopiesTextBox = New System.Windows.Forms.TextBox() With {.Name = "CopiesTextBox"}
        Me.MarginLabel = New System.Windows.Forms.Label() With {.Name = "MarginLabel"}
        Me.MarginTextBox = New System.Windows.Forms.TextBox() With {.Name = "MarginTextBox"}
        Me.HeaderLabel = New System.Windows.Forms.Label() With {.Name = "HeaderLabel"}
        Me.HeaderTextBox = New System.Windows.Forms.TextBox() With {.Name = "HeaderTextBox"}
        Me.FooterLabel = New System.Windows.Forms.Label() With {.Name = "FooterLabel"}
        Me.DateLabel = New System.Windows.Forms.Label() With {.Name = "DateLabel"}
        Me.FooterTextBox = New System.Windows.Forms.TextBox() With {.Name = "FooterTextBox"}
        Me.ShowHeaderCheck = New System.Windows.Forms.CheckBox() With {.Name = "ShowHeaderCheck"}
        Me.DuplexNoneRadio = New System.Windows.Forms.RadioButton() With {.Name = "DuplexNoneRadio"}
        Me.DuplexLongEdgeRadio = New System.Windows.Forms.RadioButton() With {.Name = "DuplexLongEdgeRadio"}
        Me.DuplexShortEdgeRadio = New System.Windows.Forms.RadioButton() With {.Name = "DuplexShortEdgeRadio"}
        Me.CollateCheck = New System.Windows.Forms.CheckBox() With {.Name = "CollateCheck"}
        Me.ZoomTextBox = New System.Windows.Forms.TextBox() With {.Name = "ZoomTextBox"}
        Me.ZoomLabel = New System.Windows.Forms.Label() With {.Name = "ZoomLabel"}
        Me.NotesTextBox = New System.Windows.Forms.TextBox() With {.Name = "NotesTextBox"}
        Me.NotesLabel = New System.Windows.Forms.Label() With {.Name = "NotesLabel"}
        ' HelpLink is a LinkLabel like PrintPrepLinkLabel241, but OnLoad attaches no LinkClicked
        ' handler to it.
        Me.HelpLink = New System.Windows.Forms.LinkLabel() With {.Name = "HelpLink"}
        Me.MarginsGroup = New System.Windows.Forms.GroupBox() With {.Name = "MarginsGroup"}
        Me.MarginsNormalRadio = New System.Windows.Forms.RadioButton() With {.Name = "MarginsNormalRadio"}
        Me.MarginsNarrowRadio = New System.Windows.Forms.RadioButton() With {.Name = "MarginsNarrowRadio"}
        Me.ShowBordersCheck = New System.Windows.Forms.CheckBox() With {.Name = "ShowBordersCheck"}
        Me.PrintBackgroundsCheck = New System.Windows.Forms.CheckBox() With {.Name = "PrintBackgroundsCheck"}
        Me.AdvancedTab = New System.Windows.Forms.TabPage() With {.Name = "AdvancedTab"}
        Me.PreviewButton = New System.Windows.Forms.Button() With {.Name = "PreviewButton"}
        Me.PreviewLabel = New System.Windows.Forms.Label() With {.Name = "PreviewLabel"}
        Me.PreviewTextBox = New System.Windows.Forms.TextBox() With {.Name = "PreviewTextBox"}
        Me.FitToPageCheck = New System.Windows.Forms.CheckBox() With {.Name = "FitToPageCheck"}
        Me.PrintHeadersCheck = New System.Windows.Forms.CheckBox() With {.Name = "PrintHeadersCheck"}
        Me.PrinterNameTextBox = New System.Windows.Forms.TextBox() With {.Name = "PrinterNameTextBox"}
        Me.ShowGridCheck = New System.Windows.Forms.CheckBox() With {.Name = "ShowGridCheck"}
        Me.ReverseOrderCheck = New System.Windows.Forms.CheckBox() With {.Name = "ReverseOrderCheck"}
        Me.ManualFeedCheck = New System.Windows.Forms.CheckBox() With {.Name = "ManualFeedCheck"}
        Me.SinglePageRadio = New System.Windows.Forms.RadioButton() With {.Name = "SinglePageRadio"}
        Me.TwoUpRadio = New System.Windows.Forms.RadioButton() With {.Name = "TwoUpRadio"}
        ' The controls declared in this file are created last, in the same order as their fields
        ' above.
        Me.chkUseDefaults = New System.Windows.Forms.CheckBox() With {.Name = "chkUseDefaults"}
        Me.chkSettings = New System.Windows.Forms.CheckBox() With {.Name = "chkSettings"}
        Me.chkOptions = New System.Windows.Forms.CheckBox() With {.Name = "chkOptions"}
        Me.chkOptionFlag = New System.Windows.Forms.CheckBox() With {.Name = "chkOptionFlag"}
        Me.ctlOption1 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption1"}
        Me.ctlOption2 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption2"}
        Me.ctlOption3 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption3"}
        Me.ctlOption4 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption4"}
        Me.ctlOption5 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption5"}
        Me.ctlOption6 = New System.Windows.Forms.CheckBox() With {.Name = "ctlOption6"}
        Me.txtColumns = New System.Windows.Forms.TextBox() With {.Name = "txtColumns"}
        Me.txtRows = New System.Windows.Forms.TextBox() With {.Name = "txtRows"}
        Me.txtSpacing = New System.Windows.Forms.TextBox() With {.Name = "txtSpacing"}
        Me.txtParamA = New System.Windows.Forms.TextBox() With {.Name = "txtParamA"}
        Me.txtParamB = New System.Windows.Forms.TextBox() With {.Name = "txtParamB"}
        Me.txtParamC = New System.Windows.Forms.TextBox() With {.Name = "txtParamC"}
        Me.txtParamD = New System.Windows.Forms.TextBox() With {.Name = "txtParamD"}
        Me.txtBottomA = New System.Windows.Forms.TextBox() With {.Name = "txtBottomA"}
        Me.txtBottomB = New System.Windows.Forms.TextBox() With {.Name = "txtBottomB"}
        Me.txtBottomC = New System.Windows.Forms.TextBox() With {.Name = "txtBottomC"}
        Me.txtSettingA = New System.Windows.Forms.TextBox() With {.Name = "txtSettingA"}
        Me.txtSettingB = New System.Windows.Forms.TextBox() With {.Name = "txtSettingB"}
        Me.txtSettingC = New System.Windows.Forms.TextBox() With {.Name = "txtSettingC"}
        Me.txtSettingD = New System.Windows.Forms.TextBox() With {.Name = "txtSettingD"}
        Me.txtOptionA = New System.Windows.Forms.TextBox() With {.Name = "txtOptionA"}
        Me.txtOptionB = New System.Windows.Forms.TextBox() With {.Name = "txtOptionB"}
        Me.txtOptionC = New System.Windows.Forms.TextBox() With {.Name = "txtOptionC"}
        Me.txtOptionD = New System.Windows.Forms.TextBox() With {.Name = "txtOptionD"}
        Me.rdoLayout1 = New System.Windows.Forms.RadioButton() With {.Name = "rdoLayout1"}
        Me.rdoLayout2 = New System.Windows.Forms.RadioButton() With {.Name = "rdoLayout2"}
        Me.rdoLayout3 = New System.Windows.Forms.RadioButton() With {.Name = "rdoLayout3"}
        Me.grpSettings = New System.Windows.Forms.GroupBox() With {.Name = "grpSettings"}
        Me.grpOptions = New System.Windows.Forms.GroupBox() With {.Name = "grpOptions"}
        Me.lblOptionA = New System.Windows.Forms.Label() With {.Name = "lblOptionA"}
        Me.lblOptionB = New System.Windows.Forms.Label() With {.Name = "lblOptionB"}
        Me.ButtonEditArchHeight = New System.Windows.Forms.Button() With {.Name = "ButtonEditArchHeight"}
        Me.ButtonEditHeelCup = New System.Windows.Forms.Button() With {.Name = "ButtonEditHeelCup"}
        Me.ButtonEditHeelHeight = New System.Windows.Forms.Button() With {.Name = "ButtonEditHeelHeight"}
        Me.ButtonEditThickness = New System.Windows.Forms.Button() With {.Name = "ButtonEditThickness"}
        Me.ButtonEditToeSpring = New System.Windows.Forms.Button() With {.Name = "ButtonEditToeSpring"}
        Me.ButtonEditWidth = New System.Windows.Forms.Button() With {.Name = "ButtonEditWidth"}
        Me.ButtonSizeDown = New System.Windows.Forms.Button() With {.Name = "ButtonSizeDown"}
        Me.ButtonSizeReset = New System.Windows.Forms.Button() With {.Name = "ButtonSizeReset"}
        Me.ButtonSizeUp = New System.Windows.Forms.Button() With {.Name = "ButtonSizeUp"}
        Me.CheckCustomOffset = New System.Windows.Forms.CheckBox() With {.Name = "CheckCustomOffset"}
        Me.CheckEngrave = New System.Windows.Forms.CheckBox() With {.Name = "CheckEngrave"}
        Me.CheckHeelPad = New System.Windows.Forms.CheckBox() With {.Name = "CheckHeelPad"}
        Me.CheckLockValues = New System.Windows.Forms.CheckBox() With {.Name = "CheckLockValues"}
        Me.CheckPreview = New System.Windows.Forms.CheckBox() With {.Name = "CheckPreview"}
        Me.CheckShowDetails = New System.Windows.Forms.CheckBox() With {.Name = "CheckShowDetails"}
        Me.CheckUseModel = New System.Windows.Forms.CheckBox() With {.Name = "CheckUseModel"}
        Me.CheckUseOffset = New System.Windows.Forms.CheckBox() With {.Name = "CheckUseOffset"}
        Me.RadioBaseCover1 = New System.Windows.Forms.RadioButton() With {.Name = "RadioBaseCover1"}
        Me.RadioBaseCover2 = New System.Windows.Forms.RadioButton() With {.Name = "RadioBaseCover2"}
        Me.RadioBaseCover3 = New System.Windows.Forms.RadioButton() With {.Name = "RadioBaseCover3"}
        Me.RadioBaseCover4 = New System.Windows.Forms.RadioButton() With {.Name = "RadioBaseCover4"}
        Me.RadioBaseCover5 = New System.Windows.Forms.RadioButton() With {.Name = "RadioBaseCover5"}
        Me.RadioCustomSize = New System.Windows.Forms.RadioButton() With {.Name = "RadioCustomSize"}
        Me.RadioSymmetric = New System.Windows.Forms.RadioButton() With {.Name = "RadioSymmetric"}
        Me.RadioTopCover1 = New System.Windows.Forms.RadioButton() With {.Name = "RadioTopCover1"}
        Me.RadioTopCover2 = New System.Windows.Forms.RadioButton() With {.Name = "RadioTopCover2"}
        Me.RadioTopCover3 = New System.Windows.Forms.RadioButton() With {.Name = "RadioTopCover3"}
        Me.RadioTopCover4 = New System.Windows.Forms.RadioButton() With {.Name = "RadioTopCover4"}
        Me.RadioTopCover5 = New System.Windows.Forms.RadioButton() With {.Name = "RadioTopCover5"}
        Me.TextArchHeight = New System.Windows.Forms.TextBox() With {.Name = "TextArchHeight"}
        Me.TextHeelCup = New System.Windows.Forms.TextBox() With {.Name = "TextHeelCup"}
        Me.TextHeelHeight = New System.Windows.Forms.TextBox() With {.Name = "TextHeelHeight"}
        Me.TextMargin = New System.Windows.Forms.TextBox() With {.Name = "TextMargin"}
        Me.TextOffset = New System.Windows.Forms.TextBox() With {.Name = "TextOffset"}
        Me.TextPatientName = New System.Windows.Forms.TextBox() With {.Name = "TextPatientName"}
        Me.TextQuantity = New System.Windows.Forms.TextBox() With {.Name = "TextQuantity"}
        Me.TextSize = New System.Windows.Forms.TextBox() With {.Name = "TextSize"}
        Me.TextThickness = New System.Windows.Forms.TextBox() With {.Name = "TextThickness"}
        Me.TextToeSpring = New System.Windows.Forms.TextBox() With {.Name = "TextToeSpring"}
        Me.TextWidth = New System.Windows.Forms.TextBox() With {.Name = "TextWidth"}
        Me.ButtonPrintOptions = New System.Windows.Forms.Button() With {.Name = "ButtonPrintOptions"}
        Me.CheckBoxEnableOptions = New System.Windows.Forms.CheckBox() With {.Name = "CheckBoxEnableOptions"}
        Me.CheckBoxUseDefaultPrinter = New System.Windows.Forms.CheckBox() With {.Name = "CheckBoxUseDefaultPrinter"}
        Me.GroupBoxOptions = New System.Windows.Forms.GroupBox() With {.Name = "GroupBoxOptions"}
        ' NumericUpDownPrintValue keeps its default range here. No Minimum, Maximum or Value is
        ' set.
        Me.NumericUpDownPrintValue = New System.Windows.Forms.NumericUpDown() With {.Name = "NumericUpDownPrintValue"}
        Me.RadioButtonOption1 = New System.Windows.Forms.RadioButton() With {.Name = "RadioButtonOption1"}
        Me.RadioButtonOption2 = New System.Windows.Forms.RadioButton() With {.Name = "RadioButtonOption2"}
        Me.RadioButtonOption3 = New System.Windows.Forms.RadioButton() With {.Name = "RadioButtonOption3"}
        Me.RadioButtonOption4 = New System.Windows.Forms.RadioButton() With {.Name = "RadioButtonOption4"}
        Me.RadioButtonOption5 = New System.Windows.Forms.RadioButton() With {.Name = "RadioButtonOption5"}
        Me.TextBoxPrinterName = New System.Windows.Forms.TextBox() With {.Name = "TextBoxPrinterName"}
        Me.ComboBoxZNotW3 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBoxZNotW3"}
        Me.ComboBoxZNotW5 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBoxZNotW5"}
        Me.ComboBoxZNotW6 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBoxZNotW6"}
        Me.ComboBoxZNotW7 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBoxZNotW7"}
        Me.ComboBoxZS = New System.Windows.Forms.ComboBox() With {.Name = "ComboBoxZS"}
        Me.chkOption1 = New System.Windows.Forms.CheckBox() With {.Name = "chkOption1"}
        Me.chkOption2 = New System.Windows.Forms.CheckBox() With {.Name = "chkOption2"}
        Me.chkOption3 = New System.Windows.Forms.CheckBox() With {.Name = "chkOption3"}
        Me.chkOption4 = New System.Windows.Forms.CheckBox() With {.Name = "chkOption4"}
        Me.chkOption5 = New System.Windows.Forms.CheckBox() With {.Name = "chkOption5"}
        Me.optFixedDotSize = New System.Windows.Forms.RadioButton() With {.Name = "optFixedDotSize"}
        Me.optNotFixedDotSize = New System.Windows.Forms.RadioButton() With {.Name = "optNotFixedDotSize"}
        Me.optInvertDriverSave = New System.Windows.Forms.RadioButton() With {.Name = "optInvertDriverSave"}
        Me.optPresetA = New System.Windows.Forms.RadioButton() With {.Name = "optPresetA"}
        Me.optPresetB = New System.Windows.Forms.RadioButton() With {.Name = "optPresetB"}
        Me.optPrimaryMode = New System.Windows.Forms.RadioButton() With {.Name = "optPrimaryMode"}
        Me.optPrintHalfTonePattern = New System.Windows.Forms.RadioButton() With {.Name = "optPrintHalfTonePattern"}
        Me.optPrintHalfTonePatternNotChecked = New System.Windows.Forms.RadioButton() With {.Name = "optPrintHalfTonePatternNotChecked"}
        Me.optPrintPSharp = New System.Windows.Forms.RadioButton() With {.Name = "optPrintPSharp"}
        Me.optPrintPSharpAlg = New System.Windows.Forms.RadioButton() With {.Name = "optPrintPSharpAlg"}
        Me.optPrintPSharpAlgError = New System.Windows.Forms.RadioButton() With {.Name = "optPrintPSharpAlgError"}
        Me.optPrintPSmooth = New System.Windows.Forms.RadioButton() With {.Name = "optPrintPSmooth"}
        Me.optPrintPreviewWithFlash = New System.Windows.Forms.RadioButton() With {.Name = "optPrintPreviewWithFlash"}
        Me.optSavePSharp = New System.Windows.Forms.RadioButton() With {.Name = "optSavePSharp"}
        Me.optToneCurveManual = New System.Windows.Forms.RadioButton() With {.Name = "optToneCurveManual"}
        Me.optToneCurveManualNotChecked = New System.Windows.Forms.RadioButton() With {.Name = "optToneCurveManualNotChecked"}
        Me.Wj150 = New System.Windows.Forms.RadioButton() With {.Name = "Wj150"}
        Me.Wj400 = New System.Windows.Forms.RadioButton() With {.Name = "Wj400"}
        Me.SI450 = New System.Windows.Forms.RadioButton() With {.Name = "SI450"}
        Me.SI600 = New System.Windows.Forms.RadioButton() With {.Name = "SI600"}
        Me.Tt610 = New System.Windows.Forms.RadioButton() With {.Name = "Tt610"}
        Me.Tt680 = New System.Windows.Forms.RadioButton() With {.Name = "Tt680"}
        Me.Iij = New System.Windows.Forms.RadioButton() With {.Name = "Iij"}
        Me.SaveS = New System.Windows.Forms.TextBox() With {.Name = "SaveS"}
        Me.txt2 = New System.Windows.Forms.TextBox() With {.Name = "txt2"}
        Me.txt3 = New System.Windows.Forms.TextBox() With {.Name = "txt3"}
        Me.txt4 = New System.Windows.Forms.TextBox() With {.Name = "txt4"}
        Me.txt5 = New System.Windows.Forms.TextBox() With {.Name = "txt5"}
        Me.txt6 = New System.Windows.Forms.TextBox() With {.Name = "txt6"}
        Me.txt7 = New System.Windows.Forms.TextBox() With {.Name = "txt7"}
        Me.txtPC1H = New System.Windows.Forms.TextBox() With {.Name = "txtPC1H"}
        Me.txtExtraValue1 = New System.Windows.Forms.TextBox() With {.Name = "txtExtraValue1"}
        Me.txtExtraValue2 = New System.Windows.Forms.TextBox() With {.Name = "txtExtraValue2"}
        Me.txtExtraValue3 = New System.Windows.Forms.TextBox() With {.Name = "txtExtraValue3"}
        Me.txtExtraValue4 = New System.Windows.Forms.TextBox() With {.Name = "txtExtraValue4"}
        Me.txtParameter1 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter1"}
        Me.txtParameter2 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter2"}
        Me.txtParameter3 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter3"}
        Me.txtParameter5 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter5"}
        Me.txtParameter6 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter6"}
        Me.txtParameter7 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter7"}
        Me.txtParameter8 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter8"}
        Me.txtParameter9 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter9"}
        Me.txtParameter10 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter10"}
        Me.txtParameter11 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter11"}
        Me.txtParameter12 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter12"}
        Me.txtParameter13 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter13"}
        Me.txtParameter14 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter14"}
        Me.txtParameter15 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter15"}
        Me.txtParameter16 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter16"}
        Me.txtParameter17 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter17"}
        Me.txtParameter18 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter18"}
        Me.txtParameter19 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter19"}
        Me.txtParameter20 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter20"}
        Me.txtParameter21 = New System.Windows.Forms.TextBox() With {.Name = "txtParameter21"}
        Me.txtValue1 = New System.Windows.Forms.TextBox() With {.Name = "txtValue1"}
        Me.txtValue2 = New System.Windows.Forms.TextBox() With {.Name = "txtValue2"}
        Me.txtValue3 = New System.Windows.Forms.TextBox() With {.Name = "txtValue3"}
        Me.txtValue4 = New System.Windows.Forms.TextBox() With {.Name = "txtValue4"}
        Me.txtValue5 = New System.Windows.Forms.TextBox() With {.Name = "txtValue5"}
        Me.txtValue6 = New System.Windows.Forms.TextBox() With {.Name = "txtValue6"}
        Me.txtValue7 = New System.Windows.Forms.TextBox() With {.Name = "txtValue7"}
        ' Nothing in BuildLayout adds a component to PrintPrepComponents; it is only created here.
        Me.PrintPrepComponents = New System.ComponentModel.Container()
        ' The root panel flows left to right and wraps, which are the FlowLayoutPanel defaults.
        ' With Dock set to Fill and AutoScroll on, it fills the form and adds scroll bars when the
        ' wrapped controls run past its edges.
        Dim root As New System.Windows.Forms.FlowLayoutPanel() With {.Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        ' groups maps a stem to the panel made for it, using the default case-sensitive string
        ' comparer. It is local, so each call of BuildLayout starts with no groups, and
        ' "RadioBaseCover" and "RadioTopCover" stay two separate keys.
        Dim groups As New Dictionary(Of String, System.Windows.Forms.FlowLayoutPanel)
        ' The root controls appear in the order of these Add calls, which is the declaration
        ' order.
        root.Controls.Add(Me.PrintPrepButton22)
        root.Controls.Add(Me.PrintPrepTextBox311)
        root.Controls.Add(Me.PrintPrepTextBox411)
        root.Controls.Add(Me.PrintPrepLabel5)
        root.Controls.Add(Me.PrintPrepLabel63)
        root.Controls.Add(Me.PrintPrepTextBox73)
        root.Controls.Add(Me.PrintPrepTextBox83)
        root.Controls.Add(Me.PrintPrepTextBox93)
        root.Controls.Add(Me.PrintPrepTextBox103)
        root.Controls.Add(Me.PrintPrepLabel113)
        root.Controls.Add(Me.PrintPrepLabel123)
        root.Controls.Add(Me.PrintPrepLabel133)
        root.Controls.Add(Me.PrintPrepLabel143)
        root.Controls.Add(Me.PrintPrepLabel153)
        root.Controls.Add(Me.PrintPrepLabel163)
        root.Controls.Add(Me.PrintPrepLabel173)
        root.Controls.Add(Me.PrintPrepLabel183)
        root.Controls.Add(Me.PrintPrepTextBox192)
        root.Controls.Add(Me.PrintPrepTextBox202)
        root.Controls.Add(Me.PrintPrepTextBox212)
        root.Controls.Add(Me.PrintPrepTextBox222)
        root.Controls.Add(Me.PrintPrepLabel232)
        root.Controls.Add(Me.PrintPrepLabel242)
        root.Controls.Add(Me.PrintPrepTextBox252)
        root.Controls.Add(Me.PrintPrepTextBox262)
        root.Controls.Add(Me.PrintPrepLabel272)
        root.Controls.Add(Me.PrintPrepLabel282)
        root.Controls.Add(Me.PrintPrepLabel292)
        root.Controls.Add(Me.PrintPrepTextBox302)
        root.Controls.Add(Me.PrintPrepTextBox312)
        root.Controls.Add(Me.PrintPrepTextBox322)
        root.Controls.Add(Me.PrintPrepTextBox332)
        root.Controls.Add(Me.PrintPrepLabel342)
        root.Controls.Add(Me.PrintPrepLabel352)
        root.Controls.Add(Me.PrintPrepLabel362)
        root.Controls.Add(Me.PrintPrepLabel372)
        root.Controls.Add(Me.PrintPrepTextBox382)
        root.Controls.Add(Me.PrintPrepLabel392)
        root.Controls.Add(Me.PrintPrepTextBox402)
        root.Controls.Add(Me.PrintPrepLabel412)
        root.Controls.Add(Me.PrintPrepTextBox422)
        root.Controls.Add(Me.PrintPrepLabel432)
        root.Controls.Add(Me.PrintPrepTextBox442)
        root.Controls.Add(Me.PrintPrepLabel452)
        root.Controls.Add(Me.PrintPrepLabel462)
        root.Controls.Add(Me.PrintPrepLabel472)
        root.Controls.Add(Me.PrintPrepLabel482)
        root.Controls.Add(Me.PrintPrepTextBox492)
        root.Controls.Add(Me.PrintPrepTextBox502)
        root.Controls.Add(Me.PrintPrepTextBox512)
        root.Controls.Add(Me.PrintPrepTextBox522)
        root.Controls.Add(Me.PrintPrepLabel532)
        root.Controls.Add(Me.PrintPrepLabel542)
        root.Controls.Add(Me.PrintPrepLabel552)
        root.Controls.Add(Me.PrintPrepLabel562)
        root.Controls.Add(Me.PrintPrepTextBox57)
        root.Controls.Add(Me.PrintPrepTextBox58)
        root.Controls.Add(Me.PrintPrepTextBox59)
        root.Controls.Add(Me.PrintPrepTextBox60)
        root.Controls.Add(Me.PrintPrepLabel61)
        root.Controls.Add(Me.PrintPrepCheckBox62)
        root.Controls.Add(Me.PrintPrepLabel632)
        root.Controls.Add(Me.PrintPrepTextBox64)
        root.Controls.Add(Me.PrintPrepLabel65)
        root.Controls.Add(Me.PrintPrepTextBox66)
        ' PrintPrepTabControl67 takes its place in the flow after PrintPrepTextBox66. Its pages
        ' are attached afterwards, spread through this method, and TabPages.Add accepts a page at
        ' any time.
        root.Controls.Add(Me.PrintPrepTabControl67)
        ' This first page added becomes index 0, the tab selected by default.
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage68)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage69)
        root.Controls.Add(Me.PrintPrepButton70)
        root.Controls.Add(Me.PrintPrepLabel71)
        root.Controls.Add(Me.PrintPrepTextBox722)
        root.Controls.Add(Me.PrintPrepTextBox732)
        root.Controls.Add(Me.PrintPrepLabel74)
        root.Controls.Add(Me.PrintPrepLabel75)
        ' PrintPrepPanel76 goes on root here. The shared radio panel created by the next call
        ' lands immediately after it, ahead of PrintPrepLabel78.
        root.Controls.Add(Me.PrintPrepPanel76)
        ' This is the first time the stem "PrintPrepRadioButton" is seen, so AddToGroup creates
        ' its panel and adds it to root at this point in the flow.
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton77)
        root.Controls.Add(Me.PrintPrepLabel78)
        root.Controls.Add(Me.PrintPrepTextBox79)
        root.Controls.Add(Me.PrintPrepTextBox80)
        root.Controls.Add(Me.PrintPrepLabel81)
        root.Controls.Add(Me.PrintPrepLabel822)
        root.Controls.Add(Me.PrintPrepTextBox832)
        root.Controls.Add(Me.PrintPrepLabel84)
        root.Controls.Add(Me.PrintPrepTextBox85)
        root.Controls.Add(Me.PrintPrepCheckBox86)
        root.Controls.Add(Me.PrintPrepTextBox87)
        root.Controls.Add(Me.PrintPrepLabel88)
        root.Controls.Add(Me.PrintPrepCheckBox89)
        root.Controls.Add(Me.PrintPrepTextBox90)
        root.Controls.Add(Me.PrintPrepLabel91)
        ' PrintPrepTabControl92 takes a place in the flow but stays without pages.
        root.Controls.Add(Me.PrintPrepTabControl92)
        ' These two pages go to PrintPrepTabControl67, not to PrintPrepTabControl92 just above.
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage93)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage94)
        root.Controls.Add(Me.PrintPrepTextBox95)
        root.Controls.Add(Me.PrintPrepTextBox96)
        root.Controls.Add(Me.PrintPrepLabel97)
        root.Controls.Add(Me.PrintPrepLabel98)
        root.Controls.Add(Me.PrintPrepTextBox99)
        root.Controls.Add(Me.PrintPrepLabel100)
        root.Controls.Add(Me.PrintPrepTextBox101)
        root.Controls.Add(Me.PrintPrepLabel1022)
        root.Controls.Add(Me.PrintPrepTextBox1032)
        root.Controls.Add(Me.PrintPrepTextBox104)
        root.Controls.Add(Me.PrintPrepLabel105)
        root.Controls.Add(Me.PrintPrepLabel106)
        root.Controls.Add(Me.PrintPrepTextBox107)
        root.Controls.Add(Me.PrintPrepTextBox108)
        root.Controls.Add(Me.PrintPrepTextBox109)
        root.Controls.Add(Me.PrintPrepTextBox1102)
        root.Controls.Add(Me.PrintPrepLabel111)
        root.Controls.Add(Me.PrintPrepLabel1122)
        root.Controls.Add(Me.PrintPrepLabel1132)
        root.Controls.Add(Me.PrintPrepLabel114)
        root.Controls.Add(Me.PrintPrepTextBox115)
        root.Controls.Add(Me.PrintPrepLabel116)
        root.Controls.Add(Me.PrintPrepTextBox117)
        root.Controls.Add(Me.PrintPrepTextBox118)
        root.Controls.Add(Me.PrintPrepLabel119)
        root.Controls.Add(Me.PrintPrepLabel120)
        root.Controls.Add(Me.PrintPrepTextBox121)
        root.Controls.Add(Me.PrintPrepTextBox1222)
        root.Controls.Add(Me.PrintPrepTextBox123)
        root.Controls.Add(Me.PrintPrepLabel124)
        root.Controls.Add(Me.PrintPrepLabel125)
        root.Controls.Add(Me.PrintPrepLabel126)
        root.Controls.Add(Me.PrintPrepButton127)
        root.Controls.Add(Me.PrintPrepTextBox128)
        root.Controls.Add(Me.PrintPrepLabel129)
        ' PrintPrepRadioButton130 joins the panel made for PrintPrepRadioButton77. On screen it
        ' therefore shows next to PrintPrepRadioButton77, near PrintPrepLabel75, and not after
        ' PrintPrepLabel129.
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton130)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton131)
        root.Controls.Add(Me.PrintPrepTextBox1322)
        root.Controls.Add(Me.PrintPrepLabel1332)
        root.Controls.Add(Me.PrintPrepTextBox134)
        root.Controls.Add(Me.PrintPrepLabel135)
        root.Controls.Add(Me.PrintPrepTextBox136)
        root.Controls.Add(Me.PrintPrepLabel137)
        root.Controls.Add(Me.PrintPrepLabel138)
        root.Controls.Add(Me.PrintPrepTextBox139)
        root.Controls.Add(Me.PrintPrepLabel140)
        root.Controls.Add(Me.PrintPrepTextBox141)
        root.Controls.Add(Me.PrintPrepLabel1422)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton143)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton144)
        root.Controls.Add(Me.PrintPrepCheckBox145)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton146)
        root.Controls.Add(Me.PrintPrepButton147)
        root.Controls.Add(Me.PrintPrepLabel148)
        root.Controls.Add(Me.PrintPrepTextBox149)
        root.Controls.Add(Me.PrintPrepLabel150)
        ' PrintPrepGroupBox151 is placed empty. The two radio buttons after it go to the shared
        ' panel far above it in the flow.
        root.Controls.Add(Me.PrintPrepGroupBox151)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton152)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton153)
        root.Controls.Add(Me.PrintPrepGroupBox154)
        root.Controls.Add(Me.PrintPrepLabel155)
        root.Controls.Add(Me.PrintPrepTextBox156)
        root.Controls.Add(Me.PrintPrepTextBox157)
        root.Controls.Add(Me.PrintPrepLabel158)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton159)
        root.Controls.Add(Me.PrintPrepTextBox160)
        root.Controls.Add(Me.PrintPrepLabel161)
        root.Controls.Add(Me.PrintPrepCheckBox162)
        root.Controls.Add(Me.PrintPrepPanel163)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton164)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton165)
        root.Controls.Add(Me.PrintPrepLabel166)
        ' No tab control is added right before this page; like every page, it goes to
        ' PrintPrepTabControl67.
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage167)
        root.Controls.Add(Me.PrintPrepLabel168)
        root.Controls.Add(Me.PrintPrepTextBox169)
        root.Controls.Add(Me.PrintPrepLabel170)
        root.Controls.Add(Me.PrintPrepTextBox171)
        root.Controls.Add(Me.PrintPrepLabel1722)
        root.Controls.Add(Me.PrintPrepTextBox173)
        root.Controls.Add(Me.PrintPrepButton174)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage175)
        root.Controls.Add(Me.PrintPrepButton176)
        root.Controls.Add(Me.PrintPrepCheckBox177)
        root.Controls.Add(Me.PrintPrepGroupBox178)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton179)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton180)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton181)
        root.Controls.Add(Me.PrintPrepCheckBox182)
        root.Controls.Add(Me.PrintPrepCheckBox183)
        root.Controls.Add(Me.PrintPrepLabel184)
        root.Controls.Add(Me.PrintPrepTextBox185)
        root.Controls.Add(Me.PrintPrepLabel186)
        root.Controls.Add(Me.PrintPrepTextBox187)
        root.Controls.Add(Me.PrintPrepLabel188)
        root.Controls.Add(Me.PrintPrepTextBox189)
        root.Controls.Add(Me.PrintPrepTextBox190)
        root.Controls.Add(Me.PrintPrepLabel191)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage192)
        ' PrintPrepTabControl193 is placed empty, and the page after it again goes to
        ' PrintPrepTabControl67.
        root.Controls.Add(Me.PrintPrepTabControl193)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage194)
        root.Controls.Add(Me.PrintPrepTextBox195)
        root.Controls.Add(Me.PrintPrepGroupBox196)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton197)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton198)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton199)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton200)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton201)
        root.Controls.Add(Me.PrintPrepButton202)
        root.Controls.Add(Me.PrintPrepGroupBox203)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton204)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton205)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton206)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton207)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton208)
        root.Controls.Add(Me.PrintPrepLabel209)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage210)
        root.Controls.Add(Me.PrintPrepTextBox211)
        root.Controls.Add(Me.PrintPrepButton212)
        root.Controls.Add(Me.PrintPrepGroupBox213)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton214)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton215)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton216)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton217)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton218)
        root.Controls.Add(Me.PrintPrepLabel219)
        root.Controls.Add(Me.PrintPrepLabel220)
        root.Controls.Add(Me.PrintPrepTextBox221)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton222)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton223)
        root.Controls.Add(Me.PrintPrepTextBox224)
        root.Controls.Add(Me.PrintPrepLabel225)
        root.Controls.Add(Me.PrintPrepTextBox226)
        root.Controls.Add(Me.PrintPrepLabel227)
        root.Controls.Add(Me.PrintPrepTextBox228)
        root.Controls.Add(Me.PrintPrepLabel229)
        root.Controls.Add(Me.PrintPrepLabel230)
        root.Controls.Add(Me.PrintPrepTextBox231)
        root.Controls.Add(Me.PrintPrepCheckBox232)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton233)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton234)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton235)
        root.Controls.Add(Me.PrintPrepCheckBox236)
        root.Controls.Add(Me.PrintPrepTextBox237)
        root.Controls.Add(Me.PrintPrepLabel238)
        root.Controls.Add(Me.PrintPrepTextBox239)
        root.Controls.Add(Me.PrintPrepLabel240)
        ' PrintPrepLinkLabel241 sits on root among ordinary controls. Its click behavior comes
        ' only from the handler OnLoad attaches.
        root.Controls.Add(Me.PrintPrepLinkLabel241)
        root.Controls.Add(Me.PrintPrepGroupBox242)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton243)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton244)
        root.Controls.Add(Me.PrintPrepCheckBox245)
        root.Controls.Add(Me.PrintPrepCheckBox246)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage247)
        root.Controls.Add(Me.PrintPrepButton248)
        root.Controls.Add(Me.PrintPrepLabel249)
        root.Controls.Add(Me.PrintPrepTextBox250)
        root.Controls.Add(Me.PrintPrepCheckBox251)
        root.Controls.Add(Me.PrintPrepCheckBox252)
        root.Controls.Add(Me.PrintPrepTextBox253)
        root.Controls.Add(Me.PrintPrepCheckBox254)
        root.Controls.Add(Me.PrintPrepCheckBox255)
        root.Controls.Add(Me.PrintPrepCheckBox256)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton257)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton258)
        ' PrimaryButton is placed after the last PrintPrepRadioButton in the second half of the
        ' flow.
        root.Controls.Add(Me.PrimaryButton)
        root.Controls.Add(Me.PrintPrepTextBox1)
        root.Controls.Add(Me.PrintPrepTextBox2)
        root.Controls.Add(Me.PrintPrepLabel1)
        root.Controls.Add(Me.PrintPrepLabel2)
        root.Controls.Add(Me.PrintPrepTextBox3)
        root.Controls.Add(Me.PrintPrepTextBox4)
        root.Controls.Add(Me.PrintPrepTextBox5)
        root.Controls.Add(Me.PrintPrepTextBox6)
        root.Controls.Add(Me.PrintPrepLabel3)
        root.Controls.Add(Me.PrintPrepLabel4)
        root.Controls.Add(Me.PrintPrepLabel6)
        root.Controls.Add(Me.PrintPrepLabel7)
        root.Controls.Add(Me.PrintPrepLabel8)
        root.Controls.Add(Me.PrintPrepLabel9)
        root.Controls.Add(Me.PrintPrepLabel10)
        root.Controls.Add(Me.PrintPrepTextBox7)
        root.Controls.Add(Me.PrintPrepTextBox8)
        root.Controls.Add(Me.PrintPrepTextBox9)
        root.Controls.Add(Me.PrintPrepTextBox10)
        root.Controls.Add(Me.PrintPrepLabel11)
        root.Controls.Add(Me.PrintPrepLabel12)
        root.Controls.Add(Me.PrintPrepTextBox11)
        root.Controls.Add(Me.PrintPrepTextBox12)
        root.Controls.Add(Me.PrintPrepLabel13)
        root.Controls.Add(Me.PrintPrepLabel14)
        root.Controls.Add(Me.PrintPrepLabel15)
        root.Controls.Add(Me.PrintPrepTextBox13)
        root.Controls.Add(Me.PrintPrepTextBox14)
        root.Controls.Add(Me.PrintPrepTextBox15)
        root.Controls.Add(Me.PrintPrepTextBox16)
        root.Controls.Add(Me.PrintPrepLabel16)
        root.Controls.Add(Me.PrintPrepLabel17)
        root.Controls.Add(Me.PrintPrepLabel18)
        root.Controls.Add(Me.PrintPrepLabel19)
        root.Controls.Add(Me.PrintPrepTextBox17)
        root.Controls.Add(Me.PrintPrepLabel20)
        root.Controls.Add(Me.PrintPrepTextBox18)
        root.Controls.Add(Me.PrintPrepLabel21)
        root.Controls.Add(Me.PrintPrepTextBox19)
        root.Controls.Add(Me.PrintPrepLabel22)
        root.Controls.Add(Me.PrintPrepTextBox20)
        root.Controls.Add(Me.PrintPrepLabel23)
        root.Controls.Add(Me.PrintPrepLabel24)
        root.Controls.Add(Me.PrintPrepLabel25)
        root.Controls.Add(Me.PrintPrepLabel26)
        root.Controls.Add(Me.PrintPrepTextBox21)
        root.Controls.Add(Me.PrintPrepTextBox22)
        root.Controls.Add(Me.PrintPrepTextBox23)
        root.Controls.Add(Me.PrintPrepTextBox24)
        root.Controls.Add(Me.PrintPrepLabel27)
        root.Controls.Add(Me.PrintPrepLabel28)
        root.Controls.Add(Me.PrintPrepLabel29)
        root.Controls.Add(Me.PrintPrepLabel30)
        root.Controls.Add(Me.PrintPrepTextBox25)
        root.Controls.Add(Me.PrintPrepTextBox26)
        root.Controls.Add(Me.PrintPrepTextBox27)
        root.Controls.Add(Me.PrintPrepTextBox28)
        root.Controls.Add(Me.PrintPrepLabel31)
        root.Controls.Add(Me.PrintPrepCheckBox1)
        root.Controls.Add(Me.PrintPrepLabel32)
        root.Controls.Add(Me.PrintPrepTextBox29)
        root.Controls.Add(Me.PrintPrepLabel33)
        root.Controls.Add(Me.PrintPrepTextBox30)
        ' PrintPrepTabControl1 joins the flow empty.
        root.Controls.Add(Me.PrintPrepTabControl1)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage1)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage2)
        root.Controls.Add(Me.SecondaryButton)
        root.Controls.Add(Me.PrintPrepLabel34)
        root.Controls.Add(Me.PrintPrepTextBox31)
        root.Controls.Add(Me.PrintPrepTextBox32)
        root.Controls.Add(Me.PrintPrepLabel35)
        root.Controls.Add(Me.PrintPrepLabel36)
        root.Controls.Add(Me.PrintPrepPanel1)
        ' PrintPrepRadioButton1 joins the shared panel after PrintPrepRadioButton258. Order inside
        ' a panel follows the calls, not the numbers in the names.
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton1)
        root.Controls.Add(Me.PrintPrepLabel37)
        root.Controls.Add(Me.PrintPrepTextBox33)
        root.Controls.Add(Me.PrintPrepTextBox34)
        root.Controls.Add(Me.PrintPrepLabel38)
        root.Controls.Add(Me.PrintPrepLabel39)
        root.Controls.Add(Me.PrintPrepTextBox35)
        root.Controls.Add(Me.PrintPrepLabel40)
        root.Controls.Add(Me.PrintPrepTextBox36)
        root.Controls.Add(Me.PrintPrepCheckBox2)
        root.Controls.Add(Me.PrintPrepTextBox37)
        root.Controls.Add(Me.PrintPrepLabel41)
        root.Controls.Add(Me.PrintPrepCheckBox3)
        root.Controls.Add(Me.PrintPrepTextBox38)
        root.Controls.Add(Me.PrintPrepLabel42)
        root.Controls.Add(Me.PrintPrepTabControl2)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage3)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage4)
        root.Controls.Add(Me.PrintPrepTextBox39)
        root.Controls.Add(Me.PrintPrepTextBox40)
        root.Controls.Add(Me.PrintPrepLabel43)
        root.Controls.Add(Me.PrintPrepLabel44)
        root.Controls.Add(Me.PrintPrepTextBox41)
        root.Controls.Add(Me.PrintPrepLabel45)
        root.Controls.Add(Me.PrintPrepTextBox42)
        root.Controls.Add(Me.PrintPrepLabel46)
        root.Controls.Add(Me.PrintPrepTextBox43)
        root.Controls.Add(Me.PrintPrepTextBox44)
        root.Controls.Add(Me.PrintPrepLabel47)
        root.Controls.Add(Me.PrintPrepLabel48)
        root.Controls.Add(Me.PrintPrepTextBox45)
        root.Controls.Add(Me.PrintPrepTextBox46)
        root.Controls.Add(Me.PrintPrepTextBox47)
        root.Controls.Add(Me.PrintPrepTextBox48)
        root.Controls.Add(Me.PrintPrepLabel49)
        root.Controls.Add(Me.PrintPrepLabel50)
        root.Controls.Add(Me.PrintPrepLabel51)
        root.Controls.Add(Me.PrintPrepLabel52)
        root.Controls.Add(Me.PrintPrepTextBox49)
        root.Controls.Add(Me.PrintPrepLabel53)
        root.Controls.Add(Me.PrintPrepTextBox50)
        root.Controls.Add(Me.PrintPrepTextBox51)
        root.Controls.Add(Me.PrintPrepLabel54)
        root.Controls.Add(Me.PrintPrepLabel55)
        root.Controls.Add(Me.PrintPrepTextBox52)
        root.Controls.Add(Me.PrintPrepTextBox53)
        root.Controls.Add(Me.PrintPrepTextBox54)
        root.Controls.Add(Me.PrintPrepLabel56)
        root.Controls.Add(Me.PrintPrepLabel57)
        root.Controls.Add(Me.PrintPrepLabel58)
        root.Controls.Add(Me.PrintPrepButton1)
        root.Controls.Add(Me.PrintPrepTextBox110)
        root.Controls.Add(Me.PrintPrepLabel110)
        ' PrintPrepRadioButton12 is added before PrintPrepRadioButton2, so it shows ahead of it
        ' inside the shared panel.
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton12)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton2)
        root.Controls.Add(Me.PrintPrepTextBox210)
        root.Controls.Add(Me.PrintPrepLabel210)
        root.Controls.Add(Me.PrintPrepTextBox310)
        root.Controls.Add(Me.PrintPrepLabel310)
        root.Controls.Add(Me.PrintPrepTextBox410)
        root.Controls.Add(Me.PrintPrepLabel410)
        root.Controls.Add(Me.PrintPrepLabel59)
        root.Controls.Add(Me.PrintPrepTextBox55)
        root.Controls.Add(Me.PrintPrepLabel62)
        root.Controls.Add(Me.PrintPrepTextBox62)
        root.Controls.Add(Me.PrintPrepLabel72)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton3)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton4)
        root.Controls.Add(Me.PrintPrepCheckBox12)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton5)
        root.Controls.Add(Me.PrintPrepButton2)
        root.Controls.Add(Me.PrintPrepLabel82)
        root.Controls.Add(Me.PrintPrepTextBox72)
        root.Controls.Add(Me.PrintPrepLabel92)
        root.Controls.Add(Me.PrintPrepGroupBox1)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton6)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton7)
        root.Controls.Add(Me.PrintPrepGroupBox2)
        root.Controls.Add(Me.PrintPrepLabel102)
        root.Controls.Add(Me.PrintPrepTextBox82)
        root.Controls.Add(Me.PrintPrepTextBox92)
        root.Controls.Add(Me.PrintPrepLabel112)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton8)
        root.Controls.Add(Me.PrintPrepTextBox102)
        root.Controls.Add(Me.PrintPrepLabel122)
        root.Controls.Add(Me.PrintPrepCheckBox22)
        root.Controls.Add(Me.PrintPrepPanel12)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton9)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton10)
        root.Controls.Add(Me.PrintPrepLabel132)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage12)
        root.Controls.Add(Me.PrintPrepLabel142)
        root.Controls.Add(Me.PrintPrepTextBox112)
        root.Controls.Add(Me.PrintPrepLabel152)
        root.Controls.Add(Me.PrintPrepTextBox122)
        root.Controls.Add(Me.PrintPrepLabel162)
        root.Controls.Add(Me.PrintPrepTextBox132)
        root.Controls.Add(Me.PrintPrepButton3)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage22)
        root.Controls.Add(Me.PrintPrepButton4)
        root.Controls.Add(Me.PrintPrepCheckBox32)
        root.Controls.Add(Me.PrintPrepGroupBox3)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton11)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton122)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton13)
        root.Controls.Add(Me.PrintPrepCheckBox4)
        root.Controls.Add(Me.PrintPrepCheckBox5)
        root.Controls.Add(Me.PrintPrepLabel172)
        root.Controls.Add(Me.PrintPrepTextBox142)
        root.Controls.Add(Me.PrintPrepLabel182)
        root.Controls.Add(Me.PrintPrepTextBox152)
        root.Controls.Add(Me.PrintPrepLabel192)
        root.Controls.Add(Me.PrintPrepTextBox162)
        root.Controls.Add(Me.PrintPrepTextBox172)
        root.Controls.Add(Me.PrintPrepLabel202)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage32)
        root.Controls.Add(Me.PrintPrepTabControl12)
        Me.PrintPrepTabControl67.TabPages.Add(Me.PrintPrepTabPage42)
        root.Controls.Add(Me.PrintPrepTextBox182)
        root.Controls.Add(Me.PrintPrepGroupBox4)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton14)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton15)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton16)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton17)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton18)
        root.Controls.Add(Me.PrintPrepButton5)
        root.Controls.Add(Me.PrintPrepGroupBox5)
        AddToGroup(root, groups, "PrintPrepRadioButton", Me.PrintPrepRadioButton19)
        ' Each PageRange stem is distinct, so these calls create four one-button panels, placed on
        ' root right after PrintPrepGroupBox5.
        AddToGroup(root, groups, "PageRangeAllRadio", Me.PageRangeAllRadio)
        AddToGroup(root, groups, "PageRangeCurrentRadio", Me.PageRangeCurrentRadio)
        AddToGroup(root, groups, "PageRangeSelectionRadio", Me.PageRangeSelectionRadio)
        AddToGroup(root, groups, "PageRangeCustomRadio", Me.PageRangeCustomRadio)
        root.Controls.Add(Me.PageRangeLabel)
        ' GeneralTab joins PrintPrepTabControl67 as page 18.
        Me.PrintPrepTabControl67.TabPages.Add(Me.GeneralTab)
        root.Controls.Add(Me.PageRangeTextBox)
        root.Controls.Add(Me.BrowseButton)
        ' PageRangeGroup is placed empty, after the PageRange radio panels.
        root.Controls.Add(Me.PageRangeGroup)
        ' The orientation and paper-size buttons each get a one-button panel, five panels in a row
        ' on root.
        AddToGroup(root, groups, "OrientationPortraitRadio", Me.OrientationPortraitRadio)
        AddToGroup(root, groups, "OrientationLandscapeRadio", Me.OrientationLandscapeRadio)
        AddToGroup(root, groups, "PaperSizeA4Radio", Me.PaperSizeA4Radio)
        AddToGroup(root, groups, "PaperSizeLetterRadio", Me.PaperSizeLetterRadio)
        AddToGroup(root, groups, "PaperSizeLegalRadio", Me.PaperSizeLegalRadio)
        root.Controls.Add(Me.CopiesLabel)
        root.Controls.Add(Me.ScaleLabel)
        root.Controls.Add(Me.ScaleTextBox)
        ' ColorModeColorRadio and ColorModeGrayscaleRadio get a panel each.
        AddToGroup(root, groups, "ColorModeColorRadio", Me.ColorModeColorRadio)
        AddToGroup(root, groups, "ColorModeGrayscaleRadio", Me.ColorModeGrayscaleRadio)
        root.Controls.Add(Me.CopiesTextBox)
        root.Controls.Add(Me.MarginLabel)
        root.Controls.Add(Me.MarginTextBox)
        root.Controls.Add(Me.HeaderLabel)
        root.Controls.Add(Me.HeaderTextBox)
        root.Controls.Add(Me.FooterLabel)
        root.Controls.Add(Me.DateLabel)
        root.Controls.Add(Me.FooterTextBox)
        root.Controls.Add(Me.ShowHeaderCheck)
        ' The three duplex buttons get three separate panels.
        AddToGroup(root, groups, "DuplexNoneRadio", Me.DuplexNoneRadio)
        AddToGroup(root, groups, "DuplexLongEdgeRadio", Me.DuplexLongEdgeRadio)
        AddToGroup(root, groups, "DuplexShortEdgeRadio", Me.DuplexShortEdgeRadio)
        root.Controls.Add(Me.CollateCheck)
        root.Controls.Add(Me.ZoomTextBox)
        root.Controls.Add(Me.ZoomLabel)
        root.Controls.Add(Me.NotesTextBox)
        root.Controls.Add(Me.NotesLabel)
        root.Controls.Add(Me.HelpLink)
        root.Controls.Add(Me.MarginsGroup)
        ' MarginsNormalRadio and MarginsNarrowRadio each get their own panel, placed after
        ' MarginsGroup, which stays empty.
        AddToGroup(root, groups, "MarginsNormalRadio", Me.MarginsNormalRadio)
        AddToGroup(root, groups, "MarginsNarrowRadio", Me.MarginsNarrowRadio)
        root.Controls.Add(Me.ShowBordersCheck)
        root.Controls.Add(Me.PrintBackgroundsCheck)
        ' AdvancedTab is the twentieth and last page, at index 19.
        Me.PrintPrepTabControl67.TabPages.Add(Me.AdvancedTab)
        root.Controls.Add(Me.PreviewButton)
        root.Controls.Add(Me.PreviewLabel)
        root.Controls.Add(Me.PreviewTextBox)
        root.Controls.Add(Me.FitToPageCheck)
        root.Controls.Add(Me.PrintHeadersCheck)
        root.Controls.Add(Me.PrinterNameTextBox)
        root.Controls.Add(Me.ShowGridCheck)
        root.Controls.Add(Me.ReverseOrderCheck)
        root.Controls.Add(Me.ManualFeedCheck)
        ' SinglePageRadio and TwoUpRadio each get their own panel.
        AddToGroup(root, groups, "SinglePageRadio", Me.SinglePageRadio)
        AddToGroup(root, groups, "TwoUpRadio", Me.TwoUpRadio)
        ' From here on, the controls declared in this file are placed in their field order.
        root.Controls.Add(Me.chkUseDefaults)
        root.Controls.Add(Me.chkSettings)
        root.Controls.Add(Me.chkOptions)
        root.Controls.Add(Me.chkOptionFlag)
        root.Controls.Add(Me.ctlOption1)
        root.Controls.Add(Me.ctlOption2)
        root.Controls.Add(Me.ctlOption3)
        root.Controls.Add(Me.ctlOption4)
        root.Controls.Add(Me.ctlOption5)
        root.Controls.Add(Me.ctlOption6)
        root.Controls.Add(Me.txtColumns)
        root.Controls.Add(Me.txtRows)
        root.Controls.Add(Me.txtSpacing)
        root.Controls.Add(Me.txtParamA)
        root.Controls.Add(Me.txtParamB)
        root.Controls.Add(Me.txtParamC)
        root.Controls.Add(Me.txtParamD)
        root.Controls.Add(Me.txtBottomA)
        root.Controls.Add(Me.txtBottomB)
        root.Controls.Add(Me.txtBottomC)
        root.Controls.Add(Me.txtSettingA)
        root.Controls.Add(Me.txtSettingB)
        root.Controls.Add(Me.txtSettingC)
        root.Controls.Add(Me.txtSettingD)
        root.Controls.Add(Me.txtOptionA)
        root.Controls.Add(Me.txtOptionB)
        root.Controls.Add(Me.txtOptionC)
        root.Controls.Add(Me.txtOptionD)
        ' These three calls share the stem "rdoLayout". The first one creates the panel after
        ' txtOptionD, and the next two add to that panel.
        AddToGroup(root, groups, "rdoLayout", Me.rdoLayout1)
        AddToGroup(root, groups, "rdoLayout", Me.rdoLayout2)
        AddToGroup(root, groups, "rdoLayout", Me.rdoLayout3)
        ' grpSettings and grpOptions go on root empty, after the rdoLayout panel.
        root.Controls.Add(Me.grpSettings)
        root.Controls.Add(Me.grpOptions)
        root.Controls.Add(Me.lblOptionA)
        root.Controls.Add(Me.lblOptionB)
        root.Controls.Add(Me.ButtonEditArchHeight)
        root.Controls.Add(Me.ButtonEditHeelCup)
        root.Controls.Add(Me.ButtonEditHeelHeight)
        root.Controls.Add(Me.ButtonEditThickness)
        root.Controls.Add(Me.ButtonEditToeSpring)
        root.Controls.Add(Me.ButtonEditWidth)
        root.Controls.Add(Me.ButtonSizeDown)
        root.Controls.Add(Me.ButtonSizeReset)
        root.Controls.Add(Me.ButtonSizeUp)
        root.Controls.Add(Me.CheckCustomOffset)
        root.Controls.Add(Me.CheckEngrave)
        root.Controls.Add(Me.CheckHeelPad)
        root.Controls.Add(Me.CheckLockValues)
        root.Controls.Add(Me.CheckPreview)
        root.Controls.Add(Me.CheckShowDetails)
        root.Controls.Add(Me.CheckUseModel)
        root.Controls.Add(Me.CheckUseOffset)
        ' The first RadioBaseCover call creates the panel and the other four join it.
        AddToGroup(root, groups, "RadioBaseCover", Me.RadioBaseCover1)
        AddToGroup(root, groups, "RadioBaseCover", Me.RadioBaseCover2)
        AddToGroup(root, groups, "RadioBaseCover", Me.RadioBaseCover3)
        AddToGroup(root, groups, "RadioBaseCover", Me.RadioBaseCover4)
        AddToGroup(root, groups, "RadioBaseCover", Me.RadioBaseCover5)
        ' RadioCustomSize and RadioSymmetric each get a panel of their own, between the
        ' RadioBaseCover and RadioTopCover panels.
        AddToGroup(root, groups, "RadioCustomSize", Me.RadioCustomSize)
        AddToGroup(root, groups, "RadioSymmetric", Me.RadioSymmetric)
        ' The RadioTopCover stem gets its own panel, so these five exclude only each other.
        AddToGroup(root, groups, "RadioTopCover", Me.RadioTopCover1)
        AddToGroup(root, groups, "RadioTopCover", Me.RadioTopCover2)
        AddToGroup(root, groups, "RadioTopCover", Me.RadioTopCover3)
        AddToGroup(root, groups, "RadioTopCover", Me.RadioTopCover4)
        AddToGroup(root, groups, "RadioTopCover", Me.RadioTopCover5)
        root.Controls.Add(Me.TextArchHeight)
        root.Controls.Add(Me.TextHeelCup)
        root.Controls.Add(Me.TextHeelHeight)
        root.Controls.Add(Me.TextMargin)
        root.Controls.Add(Me.TextOffset)
        root.Controls.Add(Me.TextPatientName)
        root.Controls.Add(Me.TextQuantity)
        root.Controls.Add(Me.TextSize)
        root.Controls.Add(Me.TextThickness)
        root.Controls.Add(Me.TextToeSpring)
        root.Controls.Add(Me.TextWidth)
        root.Controls.Add(Me.ButtonPrintOptions)
        root.Controls.Add(Me.CheckBoxEnableOptions)
        root.Controls.Add(Me.CheckBoxUseDefaultPrinter)
        ' GroupBoxOptions goes on root empty.
        root.Controls.Add(Me.GroupBoxOptions)
        ' NumericUpDownPrintValue is placed directly after GroupBoxOptions.
        root.Controls.Add(Me.NumericUpDownPrintValue)
        ' The five RadioButtonOption buttons share one panel, created at the first of these calls.
        AddToGroup(root, groups, "RadioButtonOption", Me.RadioButtonOption1)
        AddToGroup(root, groups, "RadioButtonOption", Me.RadioButtonOption2)
        AddToGroup(root, groups, "RadioButtonOption", Me.RadioButtonOption3)
        AddToGroup(root, groups, "RadioButtonOption", Me.RadioButtonOption4)
        AddToGroup(root, groups, "RadioButtonOption", Me.RadioButtonOption5)
        root.Controls.Add(Me.TextBoxPrinterName)
        ' The combo boxes are placed with no items.
        root.Controls.Add(Me.ComboBoxZNotW3)
        root.Controls.Add(Me.ComboBoxZNotW5)
        root.Controls.Add(Me.ComboBoxZNotW6)
        root.Controls.Add(Me.ComboBoxZNotW7)
        root.Controls.Add(Me.ComboBoxZS)
        root.Controls.Add(Me.chkOption1)
        root.Controls.Add(Me.chkOption2)
        root.Controls.Add(Me.chkOption3)
        root.Controls.Add(Me.chkOption4)
        root.Controls.Add(Me.chkOption5)
        ' Each of these sixteen calls uses a different stem, so each creates a new panel holding
        ' one button.
        AddToGroup(root, groups, "optFixedDotSize", Me.optFixedDotSize)
        AddToGroup(root, groups, "optNotFixedDotSize", Me.optNotFixedDotSize)
        AddToGroup(root, groups, "optInvertDriverSave", Me.optInvertDriverSave)
        AddToGroup(root, groups, "optPresetA", Me.optPresetA)
        AddToGroup(root, groups, "optPresetB", Me.optPresetB)
        AddToGroup(root, groups, "optPrimaryMode", Me.optPrimaryMode)
        AddToGroup(root, groups, "optPrintHalfTonePattern", Me.optPrintHalfTonePattern)
        AddToGroup(root, groups, "optPrintHalfTonePatternNotChecked", Me.optPrintHalfTonePatternNotChecked)
        AddToGroup(root, groups, "optPrintPSharp", Me.optPrintPSharp)
        AddToGroup(root, groups, "optPrintPSharpAlg", Me.optPrintPSharpAlg)
        AddToGroup(root, groups, "optPrintPSharpAlgError", Me.optPrintPSharpAlgError)
        AddToGroup(root, groups, "optPrintPSmooth", Me.optPrintPSmooth)
        AddToGroup(root, groups, "optPrintPreviewWithFlash", Me.optPrintPreviewWithFlash)
        AddToGroup(root, groups, "optSavePSharp", Me.optSavePSharp)
        AddToGroup(root, groups, "optToneCurveManual", Me.optToneCurveManual)
        AddToGroup(root, groups, "optToneCurveManualNotChecked", Me.optToneCurveManualNotChecked)
        ' The two buttons that share "Wj" go in one panel, as do the "SI" pair and the "Tt" pair.
        AddToGroup(root, groups, "Wj", Me.Wj150)
        AddToGroup(root, groups, "Wj", Me.Wj400)
        AddToGroup(root, groups, "SI", Me.SI450)
        AddToGroup(root, groups, "SI", Me.SI600)
        AddToGroup(root, groups, "Tt", Me.Tt610)
        AddToGroup(root, groups, "Tt", Me.Tt680)
        ' Iij is the only button with its stem, so it gets a panel of its own.
        AddToGroup(root, groups, "Iij", Me.Iij)
        ' SaveS and the text boxes after it go straight onto root, after the Iij panel.
        root.Controls.Add(Me.SaveS)
        root.Controls.Add(Me.txt2)
        root.Controls.Add(Me.txt3)
        root.Controls.Add(Me.txt4)
        root.Controls.Add(Me.txt5)
        root.Controls.Add(Me.txt6)
        root.Controls.Add(Me.txt7)
        root.Controls.Add(Me.txtPC1H)
        root.Controls.Add(Me.txtExtraValue1)
        root.Controls.Add(Me.txtExtraValue2)
        root.Controls.Add(Me.txtExtraValue3)
        root.Controls.Add(Me.txtExtraValue4)
        root.Controls.Add(Me.txtParameter1)
        root.Controls.Add(Me.txtParameter2)
        root.Controls.Add(Me.txtParameter3)
        root.Controls.Add(Me.txtParameter5)
        root.Controls.Add(Me.txtParameter6)
        root.Controls.Add(Me.txtParameter7)
        root.Controls.Add(Me.txtParameter8)
        root.Controls.Add(Me.txtParameter9)
        root.Controls.Add(Me.txtParameter10)
        root.Controls.Add(Me.txtParameter11)
        root.Controls.Add(Me.txtParameter12)
        root.Controls.Add(Me.txtParameter13)
        root.Controls.Add(Me.txtParameter14)
        root.Controls.Add(Me.txtParameter15)
        root.Controls.Add(Me.txtParameter16)
        root.Controls.Add(Me.txtParameter17)
        root.Controls.Add(Me.txtParameter18)
        root.Controls.Add(Me.txtParameter19)
        root.Controls.Add(Me.txtParameter20)
        root.Controls.Add(Me.txtParameter21)
        root.Controls.Add(Me.txtValue1)
        root.Controls.Add(Me.txtValue2)
        root.Controls.Add(Me.txtValue3)
        root.Controls.Add(Me.txtValue4)
        root.Controls.Add(Me.txtValue5)
        root.Controls.Add(Me.txtValue6)
        ' txtValue7 is the last control put into the flow.
        root.Controls.Add(Me.txtValue7)
        ' root is the only control the form itself holds, and every placed control reaches the
        ' screen through it. Dock Fill sizes root to the form's client area from here on.
        Me.Controls.Add(root)
        ' Name is set only after root has joined the form.
        Me.Name = "PrintPrepForm"
    End Sub

    ''' <summary>
    ''' AddToGroup puts a radio button into the panel for its stem, creating that panel the first
    ''' time the stem is seen. WinForms clears the other radio buttons of a group only within one
    ''' parent control. Buttons sharing a stem therefore exclude one another, and buttons in
    ''' different panels never uncheck one another.
    ''' </summary>
    Private Shared Sub AddToGroup(root As System.Windows.Forms.Control, groups As Dictionary(Of String, System.Windows.Forms.FlowLayoutPanel), stem As String, button As System.Windows.Forms.RadioButton)
        ' panel starts as Nothing because TryGetValue fills it through its ByRef argument.
        Dim panel As System.Windows.Forms.FlowLayoutPanel = Nothing
        ' TryGetValue returns False for a stem not seen yet in this BuildLayout call; only then is
        ' a panel made.
        If Not groups.TryGetValue(stem, panel) Then
            ' AutoSize lets the panel grow to fit its buttons. AutoSizeMode stays at its default,
            ' GrowOnly, so the panel does not shrink below its starting size.
            panel = New System.Windows.Forms.FlowLayoutPanel() With {.AutoSize = True}
            ' The panel is stored before any button goes in, so later calls with the same stem
            ' reuse it.
            groups(stem) = panel
            ' The panel is added to root only at the first call for its stem. It keeps that place
            ' in the flow, and buttons added by later calls appear there as well.
            root.Controls.Add(panel)
        End If
        ' The button's parent becomes the stem panel, never root, so it is laid out inside that
        ' panel.
        panel.Controls.Add(button)
    End Sub

    ' The handlers of PrintPrepForm.ApplyPrintPreferences to .5 and PrintPrepFormUI carry no Handles clause;
    ' they are attached here, before the form loads: the insert's size fields fill on Load, each
    ' box or option runs the handler that reads it, each handler that applies or saves runs from
    ' a button of the sheet.
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Form.OnLoad raises the Load event from MyBase.OnLoad at the end of this method. A Load
        ' handler added before that call runs during it, so OnPrintSetupLoad still runs for this
        ' first load.
        AddHandler Load, AddressOf OnPrintSetupLoad
        ' Every AddHandler here acts on the control object the field holds at this moment.
        ' BuildLayout must therefore have filled the fields already, or AddHandler on a field that
        ' is Nothing throws NullReferenceException. A field reassigned after this point would
        ' leave its handler on the old control.
        AddHandler PrimaryButton.Click, AddressOf ApplyPrintPreferences
        ' RunPrintPrepSequence runs on every change of chkUseDefaults.Checked.
        AddHandler chkUseDefaults.CheckedChanged, AddressOf RunPrintPrepSequence
        ' All three rdoLayout buttons share RunPageLayoutSequence, so switching the choice raises
        ' it once for the button that clears and once for the one that checks.
        AddHandler rdoLayout1.CheckedChanged, AddressOf RunPageLayoutSequence
        AddHandler rdoLayout2.CheckedChanged, AddressOf RunPageLayoutSequence
        AddHandler rdoLayout3.CheckedChanged, AddressOf RunPageLayoutSequence
        ' Click handlers run once per click, or whenever PerformClick is called on the button.
        AddHandler PrintPrepButton1.Click, AddressOf RunExportSequence
        AddHandler PrintPrepButton2.Click, AddressOf RunPreviewSequence
        ' chkSettings and chkOptions each drive their own sequence.
        AddHandler chkSettings.CheckedChanged, AddressOf RunSettingsSequence
        AddHandler chkOptions.CheckedChanged, AddressOf RunOptionsSequence
        ' OnPrintSetupRefresh and OnPageLayoutChanged are tied to the model check box and to the
        ' custom-size option respectively.
        AddHandler CheckUseModel.CheckedChanged, AddressOf OnPrintSetupRefresh
        AddHandler RadioCustomSize.CheckedChanged, AddressOf OnPageLayoutChanged
        ' Two buttons on the tab pages run applying and validating handlers: PrintPrepButton202
        ' runs OnPrintSettingsApply and PrintPrepButton212 runs ValidatePrintSettings.
        AddHandler PrintPrepButton202.Click, AddressOf OnPrintSettingsApply
        AddHandler PrintPrepButton212.Click, AddressOf ValidatePrintSettings
        ' The form raises Shown only the first time it is displayed, after Load, so IdleHandler
        ' runs once per form instance.
        AddHandler Shown, AddressOf IdleHandler
        ' LinkClicked is raised only by PrintPrepLinkLabel241; HelpLink has no handler.
        AddHandler PrintPrepLinkLabel241.LinkClicked, AddressOf OpenLinkInBrowser
        ' PreparePrintOutput runs from PrintPrepButton147.
        AddHandler PrintPrepButton147.Click, AddressOf PreparePrintOutput
        ' SyncEnabledState runs on every change of the enable check box.
        AddHandler CheckBoxEnableOptions.CheckedChanged, AddressOf SyncEnabledState
        ' The two handlers on CheckBoxUseDefaultPrinter run in the order they are added here.
        ' Swapping these two lines would make ConfigurePrinter run before SyncPrintOptionState.
        AddHandler CheckBoxUseDefaultPrinter.CheckedChanged, AddressOf SyncPrintOptionState
        AddHandler CheckBoxUseDefaultPrinter.CheckedChanged, AddressOf ConfigurePrinter
        ' PrintPrepButton174 runs ApplyPrintSettings and PrintPrepButton176 runs SavePrintLayout.
        AddHandler PrintPrepButton174.Click, AddressOf ApplyPrintSettings
        AddHandler PrintPrepButton176.Click, AddressOf SavePrintLayout
        ' ResetPrintDefaults runs whenever optPrintPSharpAlgError turns on or off.
        AddHandler optPrintPSharpAlgError.CheckedChanged, AddressOf ResetPrintDefaults
        ' optPresetA and optPresetB run the same handler, so LoadPrintOptions runs once for each
        ' button whose state changes.
        AddHandler optPresetA.CheckedChanged, AddressOf LoadPrintOptions
        AddHandler optPresetB.CheckedChanged, AddressOf LoadPrintOptions
        ' ValidatePrintInputs runs on each change of optPrimaryMode.
        AddHandler optPrimaryMode.CheckedChanged, AddressOf ValidatePrintInputs
        ' Calling the base last makes sure every handler above is attached before Load is raised.
        MyBase.OnLoad(e)
    End Sub

    ' A hidden number table held on PrintPrepForm (the state codes of Bottom.ApplyThicknessScaling's and
    ' Last.DimensionStylesOtherVersion's state machines). Like DataTables it holds no entries; every entry reads as zero.
    Friend Shared Function MapStateCode(index As Integer) As Integer
        ' index is never read, so any integer, including a negative one, yields 0 without an
        ' exception. Because the function is Shared, callers need no form instance.
        Return 0
    End Function

End Class
