''' <summary>
''' Hands back the GrdTracking_cbox check box control of the options form.
''' </summary>
Friend NotInheritable Class CurveFlagOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTracking_cbox
    End Function
End Class
