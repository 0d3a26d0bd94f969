''' <summary>
''' Find returns the options form's ThirteenthCheckBox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureGOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.ThirteenthCheckBox
    End Function
End Class
