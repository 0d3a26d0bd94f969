''' <summary>
''' Returns the SixthCheckBox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag5Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.SixthCheckBox
    End Function
End Class
