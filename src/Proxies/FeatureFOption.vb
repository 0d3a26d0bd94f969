''' <summary>
''' Find returns the options form's TwelfthCheckBox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureFOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.TwelfthCheckBox
    End Function
End Class
