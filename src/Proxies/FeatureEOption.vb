''' <summary>
''' Find returns the options form's EleventhCheckBox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureEOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.EleventhCheckBox
    End Function
End Class
