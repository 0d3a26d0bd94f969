Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach handlers with Handles clauses. Assigning a different control
    ''' to one of these fields moves those handlers to the new control and detaches them from the
    ''' old one. Friend access lets any code in this assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The other control fields follow FirstLabel's WithEvents pattern. Their names carry only
    ''' ordinals, so these declarations alone do not show where each control sits on the form or
    ''' which caption goes with which input.
    ''' </summary>
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FourthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FifthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Nothing in these declarations limits what text the text boxes hold. Any check on entered
    ''' values falls to the code that reads their Text through these Friend fields.
    ''' </summary>
    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents SixthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeventhCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' OptionsGroupBox and SettingsTabPage are container controls. Declaring them here does not by
    ''' itself place any other control inside them.
    ''' </summary>
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CheckedChanged on a radio button fires when Checked changes in either direction. A Handles
    ''' clause that should react only to selection has to test Checked first.
    ''' </summary>
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents EleventhLabel As System.Windows.Forms.Label
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents EighthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NinthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwelfthLabel As System.Windows.Forms.Label
    Friend WithEvents TenthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ThirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because the buttons are Friend fields, other code in the assembly can trigger their Click
    ''' handlers through PerformClick as well as by direct user clicks.
    ''' </summary>
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents EleventhCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TwelfthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirteenthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourteenthCheckBox As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The setter only stores the value. It raises no event and changes no check box, so setting it
    ''' while the form is shown has no visible effect by itself.
    ''' </summary>
    Public Property BuildInsertBodyWasTrue As Boolean
        Get
            ' The getter returns the stored flag as is and consults no check box. It therefore
            ' gives the last assigned value, not the current state of any control.
            Return _buildInsertBodyFlag
        End Get
        Set(value As Boolean)
            _buildInsertBodyFlag = value
        End Set
    End Property

    ''' <summary>
    ''' This property follows the same plain get/set pattern as BuildInsertBodyWasTrue. It reads or
    ''' writes no control and raises no event.
    ''' </summary>
    Public Property TrimLastByInsertSurfaceWasTrue As Boolean
        Get
            Return _trimLastByInsertSurfaceFlag
        End Get
        Set(value As Boolean)
            _trimLastByInsertSurfaceFlag = value
        End Set
    End Property

    ''' <summary>
    ''' Its value changes only when this setter runs or its backing flag is written directly.
    ''' Toggling a check box does nothing to it unless other code assigns it.
    ''' </summary>
    Public Property IncludeThongSlotWasTrue As Boolean
        Get
            Return _includeThongSlotFlag
        End Get
        Set(value As Boolean)
            _includeThongSlotFlag = value
        End Set
    End Property

    ''' <summary>
    ''' A caller that writes this flag and reads it back gets the same value, because neither
    ''' accessor transforms or validates it.
    ''' </summary>
    Public Property IncludeBottomWasTrue As Boolean
        Get
            Return _includeBottomFlag
        End Get
        Set(value As Boolean)
            _includeBottomFlag = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other flag properties, it holds a separate value. Setting one flag never changes
    ''' any of the others.
    ''' </summary>
    Public Property IncludeChopToeWasTrue As Boolean
        Get
            Return _includeChopToeFlag
        End Get
        Set(value As Boolean)
            _includeChopToeFlag = value
        End Set
    End Property

End Class
