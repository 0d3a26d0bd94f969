''' <summary>
''' FormControlLocator2's Find, GetControl and Locate all return the OptionsForm's
''' FourteenthCheckBox, so they are interchangeable.
''' </summary>
Friend NotInheritable Class FormControlLocator2
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.FourteenthCheckBox
    End Function
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.FourteenthCheckBox
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As CheckBox
        Return f.FourteenthCheckBox
    End Function
End Class
''' <summary>
''' A separate class that returns MainForm's _textBox26 rather than any CheckBox.
''' </summary>
Friend NotInheritable Class FormControlLocator
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox26
    End Function
End Class
