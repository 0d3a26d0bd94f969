<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend NotInheritable Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Option buttons exclude each other only within the same parent container. Moving a button
    ''' from one panel to another changes which choices switch each other off.
    ''' </summary>
    Friend WithEvents _panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' It sits at (4, 4) inside _panel1, and that position is measured from the panel's corner, not
    ''' the form's. The option buttons below it follow at y = 28, 52 and 76, which is 24 pixels per
    ''' step.
    ''' </summary>
    Friend WithEvents _label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' _radioButton1 through _radioButton3 share _panel1 as their parent, so checking one clears
    ''' the other two and leaves every other option group as it is. None of them is set Checked
    ''' here.
    ''' </summary>
    Friend WithEvents _radioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' _label2 through _label6 sit directly on the form at x = 8, one every 28 pixels from y = 120.
    ''' _panel1 spans y = 8 to 112 (8 + 104), so the first of them leaves an 8 pixel gap below the
    ''' panel.
    ''' </summary>
    Friend WithEvents _label2 As System.Windows.Forms.Label
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _label4 As System.Windows.Forms.Label
    Friend WithEvents _label5 As System.Windows.Forms.Label
    Friend WithEvents _label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only a location and a name are set for text boxes, so each takes the default TextBox size
    ''' and starts with no text.
    ''' </summary>
    Friend WithEvents _textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents _label7 As System.Windows.Forms.Label
    Friend WithEvents _textBox2 As System.Windows.Forms.TextBox
    Friend WithEvents _label8 As System.Windows.Forms.Label
    Friend WithEvents _label9 As System.Windows.Forms.Label
    Friend WithEvents _textBox3 As System.Windows.Forms.TextBox
    Friend WithEvents _label10 As System.Windows.Forms.Label
    Friend WithEvents _textBox4 As System.Windows.Forms.TextBox
    Friend WithEvents _label11 As System.Windows.Forms.Label
    Friend WithEvents _label12 As System.Windows.Forms.Label
    Friend WithEvents _label13 As System.Windows.Forms.Label
    Friend WithEvents _textBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Opens the second column. Columns are 200 pixels apart, at x = 8, 208, 408, 608, 808, 1008,
    ''' 1208 and 1408, with rows 28 pixels apart from y = 8. These are units for a 6 by 13 font, and
    ''' AutoScaleMode.Font rescales them when the system font differs.
    ''' </summary>
    Friend WithEvents _label14 As System.Windows.Forms.Label
    Friend WithEvents _textBox6 As System.Windows.Forms.TextBox
    Friend WithEvents _label15 As System.Windows.Forms.Label
    Friend WithEvents _label16 As System.Windows.Forms.Label
    Friend WithEvents _label17 As System.Windows.Forms.Label
    Friend WithEvents _label18 As System.Windows.Forms.Label
    Friend WithEvents _label19 As System.Windows.Forms.Label
    Friend WithEvents _label20 As System.Windows.Forms.Label
    Friend WithEvents _label21 As System.Windows.Forms.Label
    Friend WithEvents _label22 As System.Windows.Forms.Label
    Friend WithEvents _label23 As System.Windows.Forms.Label
    Friend WithEvents _textBox7 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox8 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox9 As System.Windows.Forms.TextBox
    Friend WithEvents _label24 As System.Windows.Forms.Label
    Friend WithEvents _textBox10 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox11 As System.Windows.Forms.TextBox
    Friend WithEvents _label25 As System.Windows.Forms.Label
    Friend WithEvents _label26 As System.Windows.Forms.Label
    Friend WithEvents _label27 As System.Windows.Forms.Label
    Friend WithEvents _label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' Opens the third column at x = 408. No Size is set for buttons, so they use the default
    ''' button size.
    ''' </summary>
    Friend WithEvents _button1 As System.Windows.Forms.Button
    Friend WithEvents _button2 As System.Windows.Forms.Button
    Friend WithEvents _label29 As System.Windows.Forms.Label
    Friend WithEvents _label30 As System.Windows.Forms.Label
    Friend WithEvents _label31 As System.Windows.Forms.Label
    Friend WithEvents _textBox12 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox13 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' At (408, 232) with a height of 56 it ends at y = 288, which is why _textBox15 follows at
    ''' 296. _radioButton4 and _radioButton5 inside it form a two-choice group of their own.
    ''' </summary>
    Friend WithEvents _panel2 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents _textBox15 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox16 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox17 As System.Windows.Forms.TextBox
    Friend WithEvents _label32 As System.Windows.Forms.Label
    Friend WithEvents _label33 As System.Windows.Forms.Label
    Friend WithEvents _label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' At (408, 464) with a height of 104 it reaches y = 568, the same bottom row the other columns
    ''' end on. It holds _label35 and the three-choice group _radioButton6 to _radioButton8.
    ''' </summary>
    Friend WithEvents _panel3 As System.Windows.Forms.Panel
    Friend WithEvents _label35 As System.Windows.Forms.Label
    Friend WithEvents _radioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton8 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' First control of the fourth column, at (608, 8). Its 80 pixel height ends at y = 88, so
    ''' _checkBox1 starts at 96. It holds the pair _radioButton9 and _radioButton10.
    ''' </summary>
    Friend WithEvents _panel4 As System.Windows.Forms.Panel
    Friend WithEvents _label36 As System.Windows.Forms.Label
    Friend WithEvents _radioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton10 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Check boxes toggle independently, so the parent-container rule for option buttons does not
    ''' apply to _checkBox1 or _checkBox2.
    ''' </summary>
    Friend WithEvents _checkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' _label37 is placed between the first and second of its option buttons. A label does not
    ''' split a group, so _radioButton11 to _radioButton14 still all exclude each other.
    ''' </summary>
    Friend WithEvents _panel5 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents _label37 As System.Windows.Forms.Label
    Friend WithEvents _radioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton14 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' _panel6 and _panel7 get only a size and a location and no children. They appear as empty 180
    ''' by 32 areas at y = 288 and y = 328, with 288 + 32 + 8 = 328.
    ''' </summary>
    Friend WithEvents _panel6 As System.Windows.Forms.Panel
    Friend WithEvents _panel7 As System.Windows.Forms.Panel
    Friend WithEvents _button3 As System.Windows.Forms.Button
    Friend WithEvents _label38 As System.Windows.Forms.Label
    Friend WithEvents _textBox18 As System.Windows.Forms.TextBox
    Friend WithEvents _label39 As System.Windows.Forms.Label
    Friend WithEvents _label40 As System.Windows.Forms.Label
    Friend WithEvents _textBox19 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox20 As System.Windows.Forms.TextBox
    Friend WithEvents _label41 As System.Windows.Forms.Label
    Friend WithEvents _textBox21 As System.Windows.Forms.TextBox
    Friend WithEvents _label42 As System.Windows.Forms.Label
    Friend WithEvents _textBox22 As System.Windows.Forms.TextBox
    Friend WithEvents _label43 As System.Windows.Forms.Label
    Friend WithEvents _textBox23 As System.Windows.Forms.TextBox
    Friend WithEvents _label44 As System.Windows.Forms.Label
    Friend WithEvents _textBox24 As System.Windows.Forms.TextBox
    Friend WithEvents _button4 As System.Windows.Forms.Button
    Friend WithEvents _textBox25 As System.Windows.Forms.TextBox
    Friend WithEvents _label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' It is placed straight on the form rather than in a panel, so it shares one group with
    ''' _radioButton16, _radioButton22 and _defaultModeButton. Checking any of these four clears the
    ''' other three, even though they sit in different columns.
    ''' </summary>
    Friend WithEvents _radioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents _textBox26 As System.Windows.Forms.TextBox
    Friend WithEvents _label46 As System.Windows.Forms.Label
    Friend WithEvents _textBox27 As System.Windows.Forms.TextBox
    Friend WithEvents _checkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox4 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Also a direct child of the form, so it belongs to the same four-button group as
    ''' _radioButton15.
    ''' </summary>
    Friend WithEvents _radioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents _label47 As System.Windows.Forms.Label
    Friend WithEvents _textBox28 As System.Windows.Forms.TextBox
    Friend WithEvents _button5 As System.Windows.Forms.Button
    Friend WithEvents _label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' First control of the sixth column, at x = 1008. That lies past the 1000 pixel client width,
    ''' so this column and the two after it start off screen. The form's AutoScroll setting supplies
    ''' the scroll bar that reaches them.
    ''' </summary>
    Friend WithEvents _textBox29 As System.Windows.Forms.TextBox
    Friend WithEvents _button6 As System.Windows.Forms.Button
    Friend WithEvents _textBox30 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox31 As System.Windows.Forms.TextBox
    Friend WithEvents _label49 As System.Windows.Forms.Label
    Friend WithEvents _label50 As System.Windows.Forms.Label
    Friend WithEvents _button7 As System.Windows.Forms.Button
    Friend WithEvents _checkBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents _textBox32 As System.Windows.Forms.TextBox
    Friend WithEvents _label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only a location and a name are set, so it starts with no image and the default PictureBox
    ''' size.
    ''' </summary>
    Friend WithEvents _pictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' At (1008, 400) with a height of 56 it ends at y = 456. _label52 at y = 464 is a child of the
    ''' form, not of this panel. _radioButton17 and _radioButton18 inside it form their own pair.
    ''' </summary>
    Friend WithEvents _panel8 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents _label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' At (1208, 8) with a height of 104 it ends at y = 112, so _label54 follows at 120. _label53
    ''' sits among its buttons without splitting the group of _radioButton19 to _radioButton21.
    ''' </summary>
    Friend WithEvents _panel9 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents _label53 As System.Windows.Forms.Label
    Friend WithEvents _radioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents _label54 As System.Windows.Forms.Label
    Friend WithEvents _textBox33 As System.Windows.Forms.TextBox
    Friend WithEvents _button8 As System.Windows.Forms.Button
    ''' <summary>
    ''' Like _pictureBox1, it is created with no image and no size set.
    ''' </summary>
    Friend WithEvents _pictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents _label55 As System.Windows.Forms.Label
    Friend WithEvents _textBox34 As System.Windows.Forms.TextBox
    Friend WithEvents _label56 As System.Windows.Forms.Label
    Friend WithEvents _textBox35 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A direct child of the form, so it joins the group of _radioButton15, _radioButton16 and
    ''' _defaultModeButton despite its separate column.
    ''' </summary>
    Friend WithEvents _radioButton22 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Declared WithEvents, so a method in this class can attach to its Click event with a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents _button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' The menu items below belong to this strip. They show only where the strip is attached to a
    ''' control or to the form.
    ''' </summary>
    Friend WithEvents _contextMenuStrip As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Items appear in the strip in the order passed to Items.AddRange, which makes this one first.
    ''' Each item's Text is set to its own name, and that text is what the menu shows.
    ''' </summary>
    Friend WithEvents _openPagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _savePagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Third in the strip, between the save and cache items. Moving it in the AddRange array moves
    ''' it in the menu.
    ''' </summary>
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _clearCacheMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Last item in the strip. The strip is assigned to the form's ContextMenuStrip property, which
    ''' opens it on a right-click on the form's surface.
    ''' </summary>
    Friend WithEvents _settingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These named check boxes, option button and lists are declared the same way as the numbered
    ''' ones. Their names carry no different lifetime or ownership rules.
    ''' </summary>
    Friend WithEvents _cacheEnabledBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Placed at (1208, 400) in the seventh column. Checked is not set here, so it starts
    ''' unchecked.
    ''' </summary>
    Friend WithEvents _checkBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox12 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A direct child of the form, so it is the fourth member of the group with _radioButton15,
    ''' _radioButton16 and _radioButton22. It is not set Checked here.
    ''' </summary>
    Friend WithEvents _defaultModeButton As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Like the other check boxes, it starts unchecked because no Checked value is assigned.
    ''' </summary>
    Friend WithEvents _autoRefreshBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' No items are added here, so the list starts empty and SelectedIndex is -1 until items are
    ''' added and one is selected.
    ''' </summary>
    Friend WithEvents _comboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Opens the last column at x = 1408. Like _comboBox1, it has no items and no selection at
    ''' start.
    ''' </summary>
    Friend WithEvents _cacheLevelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _label57 As System.Windows.Forms.Label
    Friend WithEvents _cacheLevelLabel As System.Windows.Forms.Label
    Friend WithEvents _expiryLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Also empty at start, with no items, no selected value and only a location and a name
    ''' assigned.
    ''' </summary>
    Friend WithEvents _comboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Last control in the form's Controls.AddRange call, at (1408, 148). Like every label here,
    ''' its Text is its own name, and AutoSize sizes the label to that text.
    ''' </summary>
    Friend WithEvents _encodingLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolTip is a component, not a control, so it never appears in the Controls collection. It
    ''' is released only through the component container, not by the base Form cleanup.
    ''' </summary>
    Friend WithEvents _helpToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent has run. Any code that reads or
    ''' wires a control must therefore come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._panel1 = New System.Windows.Forms.Panel()
        Me._label1 = New System.Windows.Forms.Label()
        Me._radioButton1 = New System.Windows.Forms.RadioButton()
        Me._radioButton2 = New System.Windows.Forms.RadioButton()
        Me._radioButton3 = New System.Windows.Forms.RadioButton()
        Me._label2 = New System.Windows.Forms.Label()
        Me._label3 = New System.Windows.Forms.Label()
        Me._label4 = New System.Windows.Forms.Label()
        Me._label5 = New System.Windows.Forms.Label()
        Me._label6 = New System.Windows.Forms.Label()
        Me._textBox1 = New System.Windows.Forms.TextBox()
        Me._label7 = New System.Windows.Forms.Label()
        Me._textBox2 = New System.Windows.Forms.TextBox()
        Me._label8 = New System.Windows.Forms.Label()
        Me._label9 = New System.Windows.Forms.Label()
        Me._textBox3 = New System.Windows.Forms.TextBox()
        Me._label10 = New System.Windows.Forms.Label()
        Me._textBox4 = New System.Windows.Forms.TextBox()
        Me._label11 = New System.Windows.Forms.Label()
        Me._label12 = New System.Windows.Forms.Label()
        Me._label13 = New System.Windows.Forms.Label()
        Me._textBox5 = New System.Windows.Forms.TextBox()
        Me._label14 = New System.Windows.Forms.Label()
        Me._textBox6 = New System.Windows.Forms.TextBox()
        Me._label15 = New System.Windows.Forms.Label()
        Me._label16 = New System.Windows.Forms.Label()
        Me._label17 = New System.Windows.Forms.Label()
        Me._label18 = New System.Windows.Forms.Label()
        Me._label19 = New System.Windows.Forms.Label()
        Me._label20 = New System.Windows.Forms.Label()
        Me._label21 = New System.Windows.Forms.Label()
        Me._label22 = New System.Windows.Forms.Label()
        Me._label23 = New System.Windows.Forms.Label()
        Me._textBox7 = New System.Windows.Forms.TextBox()
        Me._textBox8 = New System.Windows.Forms.TextBox()
        Me._textBox9 = New System.Windows.Forms.TextBox()
        Me._label24 = New System.Windows.Forms.Label()
        Me._textBox10 = New System.Windows.Forms.TextBox()
        Me._textBox11 = New System.Windows.Forms.TextBox()
        Me._label25 = New System.Windows.Forms.Label()
        Me._label26 = New System.Windows.Forms.Label()
        Me._label27 = New System.Windows.Forms.Label()
        Me._label28 = New System.Windows.Forms.Label()
        Me._button1 = New System.Windows.Forms.Button()
        Me._button2 = New System.Windows.Forms.Button()
        Me._label29 = New System.Windows.Forms.Label()
        Me._label30 = New System.Windows.Forms.Label()
        Me._label31 = New System.Windows.Forms.Label()
        Me._textBox12 = New System.Windows.Forms.TextBox()
        Me._textBox13 = New System.Windows.Forms.TextBox()
        Me._textBox14 = New System.Windows.Forms.TextBox()
        Me._panel2 = New System.Windows.Forms.Panel()
        Me._radioButton4 = New System.Windows.Forms.RadioButton()
        Me._radioButton5 = New System.Windows.Forms.RadioButton()
        Me._textBox15 = New System.Windows.Forms.TextBox()
        Me._textBox16 = New System.Windows.Forms.TextBox()
        Me._textBox17 = New System.Windows.Forms.TextBox()
        Me._label32 = New System.Windows.Forms.Label()
        Me._label33 = New System.Windows.Forms.Label()
        Me._label34 = New System.Windows.Forms.Label()
        Me._panel3 = New System.Windows.Forms.Panel()
        Me._label35 = New System.Windows.Forms.Label()
        Me._radioButton6 = New System.Windows.Forms.RadioButton()
        Me._radioButton7 = New System.Windows.Forms.RadioButton()
        Me._radioButton8 = New System.Windows.Forms.RadioButton()
        Me._panel4 = New System.Windows.Forms.Panel()
        Me._label36 = New System.Windows.Forms.Label()
        Me._radioButton9 = New System.Windows.Forms.RadioButton()
        Me._radioButton10 = New System.Windows.Forms.RadioButton()
        Me._checkBox1 = New System.Windows.Forms.CheckBox()
        Me._checkBox2 = New System.Windows.Forms.CheckBox()
        Me._panel5 = New System.Windows.Forms.Panel()
        Me._radioButton11 = New System.Windows.Forms.RadioButton()
        Me._label37 = New System.Windows.Forms.Label()
        Me._radioButton12 = New System.Windows.Forms.RadioButton()
        Me._radioButton13 = New System.Windows.Forms.RadioButton()
        Me._radioButton14 = New System.Windows.Forms.RadioButton()
        Me._panel6 = New System.Windows.Forms.Panel()
        Me._panel7 = New System.Windows.Forms.Panel()
        Me._button3 = New System.Windows.Forms.Button()
        Me._label38 = New System.Windows.Forms.Label()
        Me._textBox18 = New System.Windows.Forms.TextBox()
        Me._label39 = New System.Windows.Forms.Label()
        Me._label40 = New System.Windows.Forms.Label()
        Me._textBox19 = New System.Windows.Forms.TextBox()
        Me._textBox20 = New System.Windows.Forms.TextBox()
        Me._label41 = New System.Windows.Forms.Label()
        Me._textBox21 = New System.Windows.Forms.TextBox()
        Me._label42 = New System.Windows.Forms.Label()
        Me._textBox22 = New System.Windows.Forms.TextBox()
        Me._label43 = New System.Windows.Forms.Label()
        Me._textBox23 = New System.Windows.Forms.TextBox()
        Me._label44 = New System.Windows.Forms.Label()
        Me._textBox24 = New System.Windows.Forms.TextBox()
        Me._button4 = New System.Windows.Forms.Button()
        Me._textBox25 = New System.Windows.Forms.TextBox()
        Me._label45 = New System.Windows.Forms.Label()
        Me._radioButton15 = New System.Windows.Forms.RadioButton()
        Me._textBox26 = New System.Windows.Forms.TextBox()
        Me._label46 = New System.Windows.Forms.Label()
        Me._textBox27 = New System.Windows.Forms.TextBox()
        Me._checkBox3 = New System.Windows.Forms.CheckBox()
        Me._checkBox4 = New System.Windows.Forms.CheckBox()
        Me._radioButton16 = New System.Windows.Forms.RadioButton()
        Me._label47 = New System.Windows.Forms.Label()
        Me._textBox28 = New System.Windows.Forms.TextBox()
        Me._button5 = New System.Windows.Forms.Button()
        Me._label48 = New System.Windows.Forms.Label()
        Me._textBox29 = New System.Windows.Forms.TextBox()
        Me._button6 = New System.Windows.Forms.Button()
        Me._textBox30 = New System.Windows.Forms.TextBox()
        Me._textBox31 = New System.Windows.Forms.TextBox()
        Me._label49 = New System.Windows.Forms.Label()
        Me._label50 = New System.Windows.Forms.Label()
        Me._button7 = New System.Windows.Forms.Button()
        Me._checkBox5 = New System.Windows.Forms.CheckBox()
        Me._checkBox6 = New System.Windows.Forms.CheckBox()
        Me._checkBox7 = New System.Windows.Forms.CheckBox()
        Me._checkBox8 = New System.Windows.Forms.CheckBox()
        Me._textBox32 = New System.Windows.Forms.TextBox()
        Me._label51 = New System.Windows.Forms.Label()
        Me._pictureBox1 = New System.Windows.Forms.PictureBox()
        Me._panel8 = New System.Windows.Forms.Panel()
        Me._radioButton17 = New System.Windows.Forms.RadioButton()
        Me._radioButton18 = New System.Windows.Forms.RadioButton()
        Me._label52 = New System.Windows.Forms.Label()
        Me._panel9 = New System.Windows.Forms.Panel()
        Me._radioButton19 = New System.Windows.Forms.RadioButton()
        Me._radioButton20 = New System.Windows.Forms.RadioButton()
        Me._label53 = New System.Windows.Forms.Label()
        Me._radioButton21 = New System.Windows.Forms.RadioButton()
        Me._label54 = New System.Windows.Forms.Label()
        Me._textBox33 = New System.Windows.Forms.TextBox()
        Me._button8 = New System.Windows.Forms.Button()
        Me._pictureBox2 = New System.Windows.Forms.PictureBox()
        Me._label55 = New System.Windows.Forms.Label()
        Me._textBox34 = New System.Windows.Forms.TextBox()
        Me._label56 = New System.Windows.Forms.Label()
        Me._textBox35 = New System.Windows.Forms.TextBox()
        Me._radioButton22 = New System.Windows.Forms.RadioButton()
        Me._button9 = New System.Windows.Forms.Button()
        Me._contextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._openPagesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._savePagesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._exitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._clearCacheMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._reloadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._aboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._settingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._cacheEnabledBox = New System.Windows.Forms.CheckBox()
        Me._checkBox10 = New System.Windows.Forms.CheckBox()
        Me._checkBox11 = New System.Windows.Forms.CheckBox()
        Me._checkBox12 = New System.Windows.Forms.CheckBox()
        Me._defaultModeButton = New System.Windows.Forms.RadioButton()
        Me._autoRefreshBox = New System.Windows.Forms.CheckBox()
        Me._comboBox1 = New System.Windows.Forms.ComboBox()
        Me._cacheLevelCombo = New System.Windows.Forms.ComboBox()
        Me._label57 = New System.Windows.Forms.Label()
        Me._cacheLevelLabel = New System.Windows.Forms.Label()
        Me._expiryLabel = New System.Windows.Forms.Label()
        Me._comboBox3 = New System.Windows.Forms.ComboBox()
        Me._encodingLabel = New System.Windows.Forms.Label()
        Me._helpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me._contextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        Me._openPagesMenuItem.Name = "openPagesMenuItem"
        Me._openPagesMenuItem.Text = "openPagesMenuItem"
        Me._savePagesMenuItem.Name = "savePagesMenuItem"
        Me._savePagesMenuItem.Text = "savePagesMenuItem"
        Me._exitMenuItem.Name = "exitMenuItem"
        Me._exitMenuItem.Text = "exitMenuItem"
        Me._clearCacheMenuItem.Name = "clearCacheMenuItem"
        Me._clearCacheMenuItem.Text = "clearCacheMenuItem"
        Me._reloadMenuItem.Name = "reloadMenuItem"
        Me._reloadMenuItem.Text = "reloadMenuItem"
        Me._aboutMenuItem.Name = "aboutMenuItem"
        Me._aboutMenuItem.Text = "aboutMenuItem"
        Me._settingsMenuItem.Name = "settingsMenuItem"
        Me._settingsMenuItem.Text = "settingsMenuItem"
        Me._contextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._openPagesMenuItem, Me._savePagesMenuItem, Me._exitMenuItem, Me._clearCacheMenuItem, Me._reloadMenuItem, Me._aboutMenuItem, Me._settingsMenuItem})
        Me._contextMenuStrip.Name = "contextMenuStrip"
        Me._label1.AutoSize = True
        Me._label1.Location = New System.Drawing.Point(4, 4)
        Me._label1.Name = "label1"
        Me._label1.Text = "label1"
        Me._radioButton1.AutoSize = True
        Me._radioButton1.Location = New System.Drawing.Point(4, 28)
        Me._radioButton1.Name = "radioButton1"
        Me._radioButton1.Text = "radioButton1"
        Me._radioButton2.AutoSize = True
        Me._radioButton2.Location = New System.Drawing.Point(4, 52)
        Me._radioButton2.Name = "radioButton2"
        Me._radioButton2.Text = "radioButton2"
        Me._radioButton3.AutoSize = True
        Me._radioButton3.Location = New System.Drawing.Point(4, 76)
        Me._radioButton3.Name = "radioButton3"
        Me._radioButton3.Text = "radioButton3"
        Me._panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me._label1, Me._radioButton1, Me._radioButton2, Me._radioButton3})
        Me._panel1.Size = New System.Drawing.Size(180, 104)
        Me._radioButton4.AutoSize = True
        Me._radioButton4.Location = New System.Drawing.Point(4, 4)
        Me._radioButton4.Name = "radioButton4"
        Me._radioButton4.Text = "radioButton4"
        Me._radioButton5.AutoSize = True
        Me._radioButton5.Location = New System.Drawing.Point(4, 28)
        Me._radioButton5.Name = "radioButton5"
        Me._radioButton5.Text = "radioButton5"
        Me._panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me._radioButton4, Me._radioButton5})
        Me._panel2.Size = New System.Drawing.Size(180, 56)
        Me._label35.AutoSize = True
        Me._label35.Location = New System.Drawing.Point(4, 4)
        Me._label35.Name = "label35"
        Me._label35.Text = "label35"
        Me._radioButton6.AutoSize = True
        Me._radioButton6.Location = New System.Drawing.Point(4, 28)
        Me._radioButton6.Name = "radioButton6"
        Me._radioButton6.Text = "radioButton6"
        Me._radioButton7.AutoSize = True
        Me._radioButton7.Location = New System.Drawing.Point(4, 52)
        Me._radioButton7.Name = "radioButton7"
        Me._radioButton7.Text = "radioButton7"
        Me._radioButton8.AutoSize = True
        Me._radioButton8.Location = New System.Drawing.Point(4, 76)
        Me._radioButton8.Name = "radioButton8"
        Me._radioButton8.Text = "radioButton8"
        Me._panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me._label35, Me._radioButton6, Me._radioButton7, Me._radioButton8})
        Me._panel3.Size = New System.Drawing.Size(180, 104)
        Me._label36.AutoSize = True
        Me._label36.Location = New System.Drawing.Point(4, 4)
        Me._label36.Name = "label36"
        Me._label36.Text = "label36"
        Me._radioButton9.AutoSize = True
        Me._radioButton9.Location = New System.Drawing.Point(4, 28)
        Me._radioButton9.Name = "radioButton9"
        Me._radioButton9.Text = "radioButton9"
        Me._radioButton10.AutoSize = True
        Me._radioButton10.Location = New System.Drawing.Point(4, 52)
        Me._radioButton10.Name = "radioButton10"
        Me._radioButton10.Text = "radioButton10"
        Me._panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me._label36, Me._radioButton9, Me._radioButton10})
        Me._panel4.Size = New System.Drawing.Size(180, 80)
        Me._radioButton11.AutoSize = True
        Me._radioButton11.Location = New System.Drawing.Point(4, 4)
        Me._radioButton11.Name = "radioButton11"
        Me._radioButton11.Text = "radioButton11"
        Me._label37.AutoSize = True
        Me._label37.Location = New System.Drawing.Point(4, 28)
        Me._label37.Name = "label37"
        Me._label37.Text = "label37"
        Me._radioButton12.AutoSize = True
        Me._radioButton12.Location = New System.Drawing.Point(4, 52)
        Me._radioButton12.Name = "radioButton12"
        Me._radioButton12.Text = "radioButton12"
        Me._radioButton13.AutoSize = True
        Me._radioButton13.Location = New System.Drawing.Point(4, 76)
        Me._radioButton13.Name = "radioButton13"
        Me._radioButton13.Text = "radioButton13"
        Me._radioButton14.AutoSize = True
        Me._radioButton14.Location = New System.Drawing.Point(4, 100)
        Me._radioButton14.Name = "radioButton14"
        Me._radioButton14.Text = "radioButton14"
        Me._panel5.Controls.AddRange(New System.Windows.Forms.Control() {Me._radioButton11, Me._label37, Me._radioButton12, Me._radioButton13, Me._radioButton14})
        Me._panel5.Size = New System.Drawing.Size(180, 128)
        Me._panel6.Size = New System.Drawing.Size(180, 32)
        Me._panel7.Size = New System.Drawing.Size(180, 32)
        Me._radioButton17.AutoSize = True
        Me._radioButton17.Location = New System.Drawing.Point(4, 4)
        Me._radioButton17.Name = "radioButton17"
        Me._radioButton17.Text = "radioButton17"
        Me._radioButton18.AutoSize = True
        Me._radioButton18.Location = New System.Drawing.Point(4, 28)
        Me._radioButton18.Name = "radioButton18"
        Me._radioButton18.Text = "radioButton18"
        Me._panel8.Controls.AddRange(New System.Windows.Forms.Control() {Me._radioButton17, Me._radioButton18})
        Me._panel8.Size = New System.Drawing.Size(180, 56)
        Me._radioButton19.AutoSize = True
        Me._radioButton19.Location = New System.Drawing.Point(4, 4)
        Me._radioButton19.Name = "radioButton19"
        Me._radioButton19.Text = "radioButton19"
        Me._radioButton20.AutoSize = True
        Me._radioButton20.Location = New System.Drawing.Point(4, 28)
        Me._radioButton20.Name = "radioButton20"
        Me._radioButton20.Text = "radioButton20"
        Me._label53.AutoSize = True
        Me._label53.Location = New System.Drawing.Point(4, 52)
        Me._label53.Name = "label53"
        Me._label53.Text = "label53"
        Me._radioButton21.AutoSize = True
        Me._radioButton21.Location = New System.Drawing.Point(4, 76)
        Me._radioButton21.Name = "radioButton21"
        Me._radioButton21.Text = "radioButton21"
        Me._panel9.Controls.AddRange(New System.Windows.Forms.Control() {Me._radioButton19, Me._radioButton20, Me._label53, Me._radioButton21})
        Me._panel9.Size = New System.Drawing.Size(180, 104)
        Me._panel1.Location = New System.Drawing.Point(8, 8)
        Me._panel1.Name = "panel1"
        Me._label2.AutoSize = True
        Me._label2.Location = New System.Drawing.Point(8, 120)
        Me._label2.Name = "label2"
        Me._label2.Text = "label2"
        Me._label3.AutoSize = True
        Me._label3.Location = New System.Drawing.Point(8, 148)
        Me._label3.Name = "label3"
        Me._label3.Text = "label3"
        Me._label4.AutoSize = True
        Me._label4.Location = New System.Drawing.Point(8, 176)
        Me._label4.Name = "label4"
        Me._label4.Text = "label4"
        Me._label5.AutoSize = True
        Me._label5.Location = New System.Drawing.Point(8, 204)
        Me._label5.Name = "label5"
        Me._label5.Text = "label5"
        Me._label6.AutoSize = True
        Me._label6.Location = New System.Drawing.Point(8, 232)
        Me._label6.Name = "label6"
        Me._label6.Text = "label6"
        Me._textBox1.Location = New System.Drawing.Point(8, 260)
        Me._textBox1.Name = "textBox1"
        Me._label7.AutoSize = True
        Me._label7.Location = New System.Drawing.Point(8, 288)
        Me._label7.Name = "label7"
        Me._label7.Text = "label7"
        Me._textBox2.Location = New System.Drawing.Point(8, 316)
        Me._textBox2.Name = "textBox2"
        Me._label8.AutoSize = True
        Me._label8.Location = New System.Drawing.Point(8, 344)
        Me._label8.Name = "label8"
        Me._label8.Text = "label8"
        Me._label9.AutoSize = True
        Me._label9.Location = New System.Drawing.Point(8, 372)
        Me._label9.Name = "label9"
        Me._label9.Text = "label9"
        Me._textBox3.Location = New System.Drawing.Point(8, 400)
        Me._textBox3.Name = "textBox3"
        Me._label10.AutoSize = True
        Me._label10.Location = New System.Drawing.Point(8, 428)
        Me._label10.Name = "label10"
        Me._label10.Text = "label10"
        Me._textBox4.Location = New System.Drawing.Point(8, 456)
        Me._textBox4.Name = "textBox4"
        Me._label11.AutoSize = True
        Me._label11.Location = New System.Drawing.Point(8, 484)
        Me._label11.Name = "label11"
        Me._label11.Text = "label11"
        Me._label12.AutoSize = True
        Me._label12.Location = New System.Drawing.Point(8, 512)
        Me._label12.Name = "label12"
        Me._label12.Text = "label12"
        Me._label13.AutoSize = True
        Me._label13.Location = New System.Drawing.Point(8, 540)
        Me._label13.Name = "label13"
        Me._label13.Text = "label13"
        Me._textBox5.Location = New System.Drawing.Point(8, 568)
        Me._textBox5.Name = "textBox5"
        Me._label14.AutoSize = True
        Me._label14.Location = New System.Drawing.Point(208, 8)
        Me._label14.Name = "label14"
        Me._label14.Text = "label14"
        Me._textBox6.Location = New System.Drawing.Point(208, 36)
        Me._textBox6.Name = "textBox6"
        Me._label15.AutoSize = True
        Me._label15.Location = New System.Drawing.Point(208, 64)
        Me._label15.Name = "label15"
        Me._label15.Text = "label15"
        Me._label16.AutoSize = True
        Me._label16.Location = New System.Drawing.Point(208, 92)
        Me._label16.Name = "label16"
        Me._label16.Text = "label16"
        Me._label17.AutoSize = True
        Me._label17.Location = New System.Drawing.Point(208, 120)
        Me._label17.Name = "label17"
        Me._label17.Text = "label17"
        Me._label18.AutoSize = True
        Me._label18.Location = New System.Drawing.Point(208, 148)
        Me._label18.Name = "label18"
        Me._label18.Text = "label18"
        Me._label19.AutoSize = True
        Me._label19.Location = New System.Drawing.Point(208, 176)
        Me._label19.Name = "label19"
        Me._label19.Text = "label19"
        Me._label20.AutoSize = True
        Me._label20.Location = New System.Drawing.Point(208, 204)
        Me._label20.Name = "label20"
        Me._label20.Text = "label20"
        Me._label21.AutoSize = True
        Me._label21.Location = New System.Drawing.Point(208, 232)
        Me._label21.Name = "label21"
        Me._label21.Text = "label21"
        Me._label22.AutoSize = True
        Me._label22.Location = New System.Drawing.Point(208, 260)
        Me._label22.Name = "label22"
        Me._label22.Text = "label22"
        Me._label23.AutoSize = True
        Me._label23.Location = New System.Drawing.Point(208, 288)
        Me._label23.Name = "label23"
        Me._label23.Text = "label23"
        Me._textBox7.Location = New System.Drawing.Point(208, 316)
        Me._textBox7.Name = "textBox7"
        Me._textBox8.Location = New System.Drawing.Point(208, 344)
        Me._textBox8.Name = "textBox8"
        Me._textBox9.Location = New System.Drawing.Point(208, 372)
        Me._textBox9.Name = "textBox9"
        Me._label24.AutoSize = True
        Me._label24.Location = New System.Drawing.Point(208, 400)
        Me._label24.Name = "label24"
        Me._label24.Text = "label24"
        Me._textBox10.Location = New System.Drawing.Point(208, 428)
        Me._textBox10.Name = "textBox10"
        Me._textBox11.Location = New System.Drawing.Point(208, 456)
        Me._textBox11.Name = "textBox11"
        Me._label25.AutoSize = True
        Me._label25.Location = New System.Drawing.Point(208, 484)
        Me._label25.Name = "label25"
        Me._label25.Text = "label25"
        Me._label26.AutoSize = True
        Me._label26.Location = New System.Drawing.Point(208, 512)
        Me._label26.Name = "label26"
        Me._label26.Text = "label26"
        Me._label27.AutoSize = True
        Me._label27.Location = New System.Drawing.Point(208, 540)
        Me._label27.Name = "label27"
        Me._label27.Text = "label27"
        Me._label28.AutoSize = True
        Me._label28.Location = New System.Drawing.Point(208, 568)
        Me._label28.Name = "label28"
        Me._label28.Text = "label28"
        Me._button1.Location = New System.Drawing.Point(408, 8)
        Me._button1.Name = "button1"
        Me._button1.Text = "button1"
        Me._button2.Location = New System.Drawing.Point(408, 36)
        Me._button2.Name = "button2"
        Me._button2.Text = "button2"
        Me._label29.AutoSize = True
        Me._label29.Location = New System.Drawing.Point(408, 64)
        Me._label29.Name = "label29"
        Me._label29.Text = "label29"
        Me._label30.AutoSize = True
        Me._label30.Location = New System.Drawing.Point(408, 92)
        Me._label30.Name = "label30"
        Me._label30.Text = "label30"
        Me._label31.AutoSize = True
        Me._label31.Location = New System.Drawing.Point(408, 120)
        Me._label31.Name = "label31"
        Me._label31.Text = "label31"
        Me._textBox12.Location = New System.Drawing.Point(408, 148)
        Me._textBox12.Name = "textBox12"
        Me._textBox13.Location = New System.Drawing.Point(408, 176)
        Me._textBox13.Name = "textBox13"
        Me._textBox14.Location = New System.Drawing.Point(408, 204)
        Me._textBox14.Name = "textBox14"
        Me._panel2.Location = New System.Drawing.Point(408, 232)
        Me._panel2.Name = "panel2"
        Me._textBox15.Location = New System.Drawing.Point(408, 296)
        Me._textBox15.Name = "textBox15"
        Me._textBox16.Location = New System.Drawing.Point(408, 324)
        Me._textBox16.Name = "textBox16"
        Me._textBox17.Location = New System.Drawing.Point(408, 352)
        Me._textBox17.Name = "textBox17"
        Me._label32.AutoSize = True
        Me._label32.Location = New System.Drawing.Point(408, 380)
        Me._label32.Name = "label32"
        Me._label32.Text = "label32"
        Me._label33.AutoSize = True
        Me._label33.Location = New System.Drawing.Point(408, 408)
        Me._label33.Name = "label33"
        Me._label33.Text = "label33"
        Me._label34.AutoSize = True
        Me._label34.Location = New System.Drawing.Point(408, 436)
        Me._label34.Name = "label34"
        Me._label34.Text = "label34"
        Me._panel3.Location = New System.Drawing.Point(408, 464)
        Me._panel3.Name = "panel3"
        Me._panel4.Location = New System.Drawing.Point(608, 8)
        Me._panel4.Name = "panel4"
        Me._checkBox1.AutoSize = True
        Me._checkBox1.Location = New System.Drawing.Point(608, 96)
        Me._checkBox1.Name = "checkBox1"
        Me._checkBox1.Text = "checkBox1"
        Me._checkBox2.AutoSize = True
        Me._checkBox2.Location = New System.Drawing.Point(608, 124)
        Me._checkBox2.Name = "checkBox2"
        Me._checkBox2.Text = "checkBox2"
        Me._panel5.Location = New System.Drawing.Point(608, 152)
        Me._panel5.Name = "panel5"
        Me._panel6.Location = New System.Drawing.Point(608, 288)
        Me._panel6.Name = "panel6"
        Me._panel7.Location = New System.Drawing.Point(608, 328)
        Me._panel7.Name = "panel7"
        Me._button3.Location = New System.Drawing.Point(608, 368)
        Me._button3.Name = "button3"
        Me._button3.Text = "button3"
        Me._label38.AutoSize = True
        Me._label38.Location = New System.Drawing.Point(608, 396)
        Me._label38.Name = "label38"
        Me._label38.Text = "label38"
        Me._textBox18.Location = New System.Drawing.Point(608, 424)
        Me._textBox18.Name = "textBox18"
        Me._label39.AutoSize = True
        Me._label39.Location = New System.Drawing.Point(608, 452)
        Me._label39.Name = "label39"
        Me._label39.Text = "label39"
        Me._label40.AutoSize = True
        Me._label40.Location = New System.Drawing.Point(608, 480)
        Me._label40.Name = "label40"
        Me._label40.Text = "label40"
        Me._textBox19.Location = New System.Drawing.Point(608, 508)
        Me._textBox19.Name = "textBox19"
        Me._textBox20.Location = New System.Drawing.Point(608, 536)
        Me._textBox20.Name = "textBox20"
        Me._label41.AutoSize = True
        Me._label41.Location = New System.Drawing.Point(608, 564)
        Me._label41.Name = "label41"
        Me._label41.Text = "label41"
        Me._textBox21.Location = New System.Drawing.Point(808, 8)
        Me._textBox21.Name = "textBox21"
        Me._label42.AutoSize = True
        Me._label42.Location = New System.Drawing.Point(808, 36)
        Me._label42.Name = "label42"
        Me._label42.Text = "label42"
        Me._textBox22.Location = New System.Drawing.Point(808, 64)
        Me._textBox22.Name = "textBox22"
        Me._label43.AutoSize = True
        Me._label43.Location = New System.Drawing.Point(808, 92)
        Me._label43.Name = "label43"
        Me._label43.Text = "label43"
        Me._textBox23.Location = New System.Drawing.Point(808, 120)
        Me._textBox23.Name = "textBox23"
        Me._label44.AutoSize = True
        Me._label44.Location = New System.Drawing.Point(808, 148)
        Me._label44.Name = "label44"
        Me._label44.Text = "label44"
        Me._textBox24.Location = New System.Drawing.Point(808, 176)
        Me._textBox24.Name = "textBox24"
        Me._button4.Location = New System.Drawing.Point(808, 204)
        Me._button4.Name = "button4"
        Me._button4.Text = "button4"
        Me._textBox25.Location = New System.Drawing.Point(808, 232)
        Me._textBox25.Name = "textBox25"
        Me._label45.AutoSize = True
        Me._label45.Location = New System.Drawing.Point(808, 260)
        Me._label45.Name = "label45"
        Me._label45.Text = "label45"
        Me._radioButton15.AutoSize = True
        Me._radioButton15.Location = New System.Drawing.Point(808, 288)
        Me._radioButton15.Name = "radioButton15"
        Me._radioButton15.Text = "radioButton15"
        Me._textBox26.Location = New System.Drawing.Point(808, 316)
        Me._textBox26.Name = "textBox26"
        Me._label46.AutoSize = True
        Me._label46.Location = New System.Drawing.Point(808, 344)
        Me._label46.Name = "label46"
        Me._label46.Text = "label46"
        Me._textBox27.Location = New System.Drawing.Point(808, 372)
        Me._textBox27.Name = "textBox27"
        Me._checkBox3.AutoSize = True
        Me._checkBox3.Location = New System.Drawing.Point(808, 400)
        Me._checkBox3.Name = "checkBox3"
        Me._checkBox3.Text = "checkBox3"
        Me._checkBox4.AutoSize = True
        Me._checkBox4.Location = New System.Drawing.Point(808, 428)
        Me._checkBox4.Name = "checkBox4"
        Me._checkBox4.Text = "checkBox4"
        Me._radioButton16.AutoSize = True
        Me._radioButton16.Location = New System.Drawing.Point(808, 456)
        Me._radioButton16.Name = "radioButton16"
        Me._radioButton16.Text = "radioButton16"
        Me._label47.AutoSize = True
        Me._label47.Location = New System.Drawing.Point(808, 484)
        Me._label47.Name = "label47"
        Me._label47.Text = "label47"
        Me._textBox28.Location = New System.Drawing.Point(808, 512)
        Me._textBox28.Name = "textBox28"
        Me._button5.Location = New System.Drawing.Point(808, 540)
        Me._button5.Name = "button5"
        Me._button5.Text = "button5"
        Me._label48.AutoSize = True
        Me._label48.Location = New System.Drawing.Point(808, 568)
        Me._label48.Name = "label48"
        Me._label48.Text = "label48"
        Me._textBox29.Location = New System.Drawing.Point(1008, 8)
        Me._textBox29.Name = "textBox29"
        Me._button6.Location = New System.Drawing.Point(1008, 36)
        Me._button6.Name = "button6"
        Me._button6.Text = "button6"
        Me._textBox30.Location = New System.Drawing.Point(1008, 64)
        Me._textBox30.Name = "textBox30"
        Me._textBox31.Location = New System.Drawing.Point(1008, 92)
        Me._textBox31.Name = "textBox31"
        Me._label49.AutoSize = True
        Me._label49.Location = New System.Drawing.Point(1008, 120)
        Me._label49.Name = "label49"
        Me._label49.Text = "label49"
        Me._label50.AutoSize = True
        Me._label50.Location = New System.Drawing.Point(1008, 148)
        Me._label50.Name = "label50"
        Me._label50.Text = "label50"
        Me._button7.Location = New System.Drawing.Point(1008, 176)
        Me._button7.Name = "button7"
        Me._button7.Text = "button7"
        Me._checkBox5.AutoSize = True
        Me._checkBox5.Location = New System.Drawing.Point(1008, 204)
        Me._checkBox5.Name = "checkBox5"
        Me._checkBox5.Text = "checkBox5"
        Me._checkBox6.AutoSize = True
        Me._checkBox6.Location = New System.Drawing.Point(1008, 232)
        Me._checkBox6.Name = "checkBox6"
        Me._checkBox6.Text = "checkBox6"
        Me._checkBox7.AutoSize = True
        Me._checkBox7.Location = New System.Drawing.Point(1008, 260)
        Me._checkBox7.Name = "checkBox7"
        Me._checkBox7.Text = "checkBox7"
        Me._checkBox8.AutoSize = True
        Me._checkBox8.Location = New System.Drawing.Point(1008, 288)
        Me._checkBox8.Name = "checkBox8"
        Me._checkBox8.Text = "checkBox8"
        Me._textBox32.Location = New System.Drawing.Point(1008, 316)
        Me._textBox32.Name = "textBox32"
        Me._label51.AutoSize = True
        Me._label51.Location = New System.Drawing.Point(1008, 344)
        Me._label51.Name = "label51"
        Me._label51.Text = "label51"
        Me._pictureBox1.Location = New System.Drawing.Point(1008, 372)
        Me._pictureBox1.Name = "pictureBox1"
        Me._panel8.Location = New System.Drawing.Point(1008, 400)
        Me._panel8.Name = "panel8"
        Me._label52.AutoSize = True
        Me._label52.Location = New System.Drawing.Point(1008, 464)
        Me._label52.Name = "label52"
        Me._label52.Text = "label52"
        Me._panel9.Location = New System.Drawing.Point(1208, 8)
        Me._panel9.Name = "panel9"
        Me._label54.AutoSize = True
        Me._label54.Location = New System.Drawing.Point(1208, 120)
        Me._label54.Name = "label54"
        Me._label54.Text = "label54"
        Me._textBox33.Location = New System.Drawing.Point(1208, 148)
        Me._textBox33.Name = "textBox33"
        Me._button8.Location = New System.Drawing.Point(1208, 176)
        Me._button8.Name = "button8"
        Me._button8.Text = "button8"
        Me._pictureBox2.Location = New System.Drawing.Point(1208, 204)
        Me._pictureBox2.Name = "pictureBox2"
        Me._label55.AutoSize = True
        Me._label55.Location = New System.Drawing.Point(1208, 232)
        Me._label55.Name = "label55"
        Me._label55.Text = "label55"
        Me._textBox34.Location = New System.Drawing.Point(1208, 260)
        Me._textBox34.Name = "textBox34"
        Me._label56.AutoSize = True
        Me._label56.Location = New System.Drawing.Point(1208, 288)
        Me._label56.Name = "label56"
        Me._label56.Text = "label56"
        Me._textBox35.Location = New System.Drawing.Point(1208, 316)
        Me._textBox35.Name = "textBox35"
        Me._radioButton22.AutoSize = True
        Me._radioButton22.Location = New System.Drawing.Point(1208, 344)
        Me._radioButton22.Name = "radioButton22"
        Me._radioButton22.Text = "radioButton22"
        Me._button9.Location = New System.Drawing.Point(1208, 372)
        Me._button9.Name = "button9"
        Me._button9.Text = "button9"
        Me._cacheEnabledBox.AutoSize = True
        Me._cacheEnabledBox.Location = New System.Drawing.Point(1208, 400)
        Me._cacheEnabledBox.Name = "cacheEnabledBox"
        Me._cacheEnabledBox.Text = "cacheEnabledBox"
        Me._checkBox10.AutoSize = True
        Me._checkBox10.Location = New System.Drawing.Point(1208, 428)
        Me._checkBox10.Name = "checkBox10"
        Me._checkBox10.Text = "checkBox10"
        Me._checkBox11.AutoSize = True
        Me._checkBox11.Location = New System.Drawing.Point(1208, 456)
        Me._checkBox11.Name = "checkBox11"
        Me._checkBox11.Text = "checkBox11"
        Me._checkBox12.AutoSize = True
        Me._checkBox12.Location = New System.Drawing.Point(1208, 484)
        Me._checkBox12.Name = "checkBox12"
        Me._checkBox12.Text = "checkBox12"
        Me._defaultModeButton.AutoSize = True
        Me._defaultModeButton.Location = New System.Drawing.Point(1208, 512)
        Me._defaultModeButton.Name = "defaultModeButton"
        Me._defaultModeButton.Text = "defaultModeButton"
        Me._autoRefreshBox.AutoSize = True
        Me._autoRefreshBox.Location = New System.Drawing.Point(1208, 540)
        Me._autoRefreshBox.Name = "autoRefreshBox"
        Me._autoRefreshBox.Text = "autoRefreshBox"
        Me._comboBox1.Location = New System.Drawing.Point(1208, 568)
        Me._comboBox1.Name = "comboBox1"
        Me._cacheLevelCombo.Location = New System.Drawing.Point(1408, 8)
        Me._cacheLevelCombo.Name = "cacheLevelCombo"
        Me._label57.AutoSize = True
        Me._label57.Location = New System.Drawing.Point(1408, 36)
        Me._label57.Name = "label57"
        Me._label57.Text = "label57"
        Me._cacheLevelLabel.AutoSize = True
        Me._cacheLevelLabel.Location = New System.Drawing.Point(1408, 64)
        Me._cacheLevelLabel.Name = "cacheLevelLabel"
        Me._cacheLevelLabel.Text = "cacheLevelLabel"
        Me._expiryLabel.AutoSize = True
        Me._expiryLabel.Location = New System.Drawing.Point(1408, 92)
        Me._expiryLabel.Name = "expiryLabel"
        Me._expiryLabel.Text = "expiryLabel"
        Me._comboBox3.Location = New System.Drawing.Point(1408, 120)
        Me._comboBox3.Name = "comboBox3"
        Me._encodingLabel.AutoSize = True
        Me._encodingLabel.Location = New System.Drawing.Point(1408, 148)
        Me._encodingLabel.Name = "encodingLabel"
        Me._encodingLabel.Text = "encodingLabel"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 620)
        Me.ContextMenuStrip = Me._contextMenuStrip
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me._panel1, Me._label2, Me._label3, Me._label4, Me._label5, Me._label6, Me._textBox1, Me._label7, Me._textBox2, Me._label8, Me._label9, Me._textBox3, Me._label10, Me._textBox4, Me._label11, Me._label12, Me._label13, Me._textBox5, Me._label14, Me._textBox6, Me._label15, Me._label16, Me._label17, Me._label18, Me._label19, Me._label20, Me._label21, Me._label22, Me._label23, Me._textBox7, Me._textBox8, Me._textBox9, Me._label24, Me._textBox10, Me._textBox11, Me._label25, Me._label26, Me._label27, Me._label28, Me._button1, Me._button2, Me._label29, Me._label30, Me._label31, Me._textBox12, Me._textBox13, Me._textBox14, Me._panel2, Me._textBox15, Me._textBox16, Me._textBox17, Me._label32, Me._label33, Me._label34, Me._panel3, Me._panel4, Me._checkBox1, Me._checkBox2, Me._panel5, Me._panel6, Me._panel7, Me._button3, Me._label38, Me._textBox18, Me._label39, Me._label40, Me._textBox19, Me._textBox20, Me._label41, Me._textBox21, Me._label42, Me._textBox22, Me._label43, Me._textBox23, Me._label44, Me._textBox24, Me._button4, Me._textBox25, Me._label45, Me._radioButton15, Me._textBox26, Me._label46, Me._textBox27, Me._checkBox3, Me._checkBox4, Me._radioButton16, Me._label47, Me._textBox28, Me._button5, Me._label48, Me._textBox29, Me._button6, Me._textBox30, Me._textBox31, Me._label49, Me._label50, Me._button7, Me._checkBox5, Me._checkBox6, Me._checkBox7, Me._checkBox8, Me._textBox32, Me._label51, Me._pictureBox1, Me._panel8, Me._label52, Me._panel9, Me._label54, Me._textBox33, Me._button8, Me._pictureBox2, Me._label55, Me._textBox34, Me._label56, Me._textBox35, Me._radioButton22, Me._button9, Me._cacheEnabledBox, Me._checkBox10, Me._checkBox11, Me._checkBox12, Me._defaultModeButton, Me._autoRefreshBox, Me._comboBox1, Me._cacheLevelCombo, Me._label57, Me._cacheLevelLabel, Me._expiryLabel, Me._comboBox3, Me._encodingLabel})
        Me.Name = "MainForm"
        Me.Text = "MainForm"
        Me._contextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    'System.Windows.Forms.Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form cleanup still runs if disposing the container
        ' throws, so the window handle and child controls are released either way.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. The container can also be Nothing if no component was ever
            ' placed in it.
            If disposing AndAlso _components IsNot Nothing Then
                ' This disposes only the components registered in the container. Controls placed
                ' on the form are handled by the base Dispose below.
                _components.Dispose()
            End If
        Finally
            ' The base Form disposes every control in its Controls collection, including the
            ' nested panels and their children, and releases the window handle. It must run last,
            ' after the components above are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
