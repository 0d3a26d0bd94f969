''' <summary>
''' Hands back the FirstCheckBox control of the given options form.
''' </summary>
Friend NotInheritable Class CurveExtendOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.FirstCheckBox
    End Function
End Class
