''' <summary>
''' Returns the EighthCheckBox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag6Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.EighthCheckBox
    End Function
End Class
