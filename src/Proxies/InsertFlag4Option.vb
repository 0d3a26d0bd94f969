''' <summary>
''' Returns the FourthCheckBox control of the given options form without reading its checked state.
''' </summary>
Friend NotInheritable Class InsertFlag4Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.FourthCheckBox
    End Function
End Class
