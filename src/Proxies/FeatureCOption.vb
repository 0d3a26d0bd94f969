''' <summary>
''' Find returns the options form's NinthCheckBox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureCOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.NinthCheckBox
    End Function
End Class
