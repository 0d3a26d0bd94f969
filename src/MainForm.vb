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
    Friend WithEvents _label1 As System.Windows.Forms.Label
    Friend WithEvents _radioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents _label2 As System.Windows.Forms.Label
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _label4 As System.Windows.Forms.Label
    Friend WithEvents _label5 As System.Windows.Forms.Label
    Friend WithEvents _label6 As System.Windows.Forms.Label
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
    Friend WithEvents _button1 As System.Windows.Forms.Button
    Friend WithEvents _button2 As System.Windows.Forms.Button
    Friend WithEvents _label29 As System.Windows.Forms.Label
    Friend WithEvents _label30 As System.Windows.Forms.Label
    Friend WithEvents _label31 As System.Windows.Forms.Label
    Friend WithEvents _textBox12 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox13 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox14 As System.Windows.Forms.TextBox
    Friend WithEvents _panel2 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents _textBox15 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox16 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox17 As System.Windows.Forms.TextBox
    Friend WithEvents _label32 As System.Windows.Forms.Label
    Friend WithEvents _label33 As System.Windows.Forms.Label
    Friend WithEvents _label34 As System.Windows.Forms.Label
    Friend WithEvents _panel3 As System.Windows.Forms.Panel
    Friend WithEvents _label35 As System.Windows.Forms.Label
    Friend WithEvents _radioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents _panel4 As System.Windows.Forms.Panel
    Friend WithEvents _label36 As System.Windows.Forms.Label
    Friend WithEvents _radioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents _checkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents _panel5 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents _label37 As System.Windows.Forms.Label
    Friend WithEvents _radioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton14 As System.Windows.Forms.RadioButton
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
    Friend WithEvents _radioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents _textBox26 As System.Windows.Forms.TextBox
    Friend WithEvents _label46 As System.Windows.Forms.Label
    Friend WithEvents _textBox27 As System.Windows.Forms.TextBox
    Friend WithEvents _checkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents _radioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents _label47 As System.Windows.Forms.Label
    Friend WithEvents _textBox28 As System.Windows.Forms.TextBox
    Friend WithEvents _button5 As System.Windows.Forms.Button
    Friend WithEvents _label48 As System.Windows.Forms.Label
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
    Friend WithEvents _pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents _panel8 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents _label52 As System.Windows.Forms.Label
    Friend WithEvents _panel9 As System.Windows.Forms.Panel
    Friend WithEvents _radioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents _radioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents _label53 As System.Windows.Forms.Label
    Friend WithEvents _radioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents _label54 As System.Windows.Forms.Label
    Friend WithEvents _textBox33 As System.Windows.Forms.TextBox
    Friend WithEvents _button8 As System.Windows.Forms.Button
    Friend WithEvents _pictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents _label55 As System.Windows.Forms.Label
    Friend WithEvents _textBox34 As System.Windows.Forms.TextBox
    Friend WithEvents _label56 As System.Windows.Forms.Label
    Friend WithEvents _textBox35 As System.Windows.Forms.TextBox
    Friend WithEvents _radioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents _button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' The menu items below belong to this strip. They show only where the strip is attached to a
    ''' control or to the form.
    ''' </summary>
    Friend WithEvents _contextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _openPagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _savePagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _clearCacheMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _settingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These named check boxes, option button and lists are declared the same way as the numbered
    ''' ones. Their names carry no different lifetime or ownership rules.
    ''' </summary>
    Friend WithEvents _cacheEnabledBox As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents _defaultModeButton As System.Windows.Forms.RadioButton
    Friend WithEvents _autoRefreshBox As System.Windows.Forms.CheckBox
    Friend WithEvents _comboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents _cacheLevelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _label57 As System.Windows.Forms.Label
    Friend WithEvents _cacheLevelLabel As System.Windows.Forms.Label
    Friend WithEvents _expiryLabel As System.Windows.Forms.Label
    Friend WithEvents _comboBox3 As System.Windows.Forms.ComboBox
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
