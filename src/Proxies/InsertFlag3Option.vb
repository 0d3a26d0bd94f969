''' <summary>
''' Returns the ThirdCheckBox control of the given options form without reading its checked state.
''' </summary>
Friend NotInheritable Class InsertFlag3Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.ThirdCheckBox
    End Function
End Class
