''' <summary>
''' Returns the SecondCheckBox control of the given options form without reading its checked state.
''' </summary>
Friend NotInheritable Class InsertFlag2Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.SecondCheckBox
    End Function
End Class
