''' <summary>
''' Find returns the options form's TenthCheckBox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureDOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.TenthCheckBox
    End Function
End Class
