''' <summary>
''' Find returns the options form's GrdOrtho_cbox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureAOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdOrtho_cbox
    End Function
End Class
