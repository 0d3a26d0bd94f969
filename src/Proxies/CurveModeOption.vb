''' <summary>
''' Hands back the GrdTangent_cbox check box control of the options form.
''' </summary>
Friend NotInheritable Class CurveModeOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTangent_cbox
    End Function
End Class
