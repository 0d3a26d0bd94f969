''' <summary>
''' Find returns GrdPointDraw_cbox from the form as the CheckBox object.
''' </summary>
Friend NotInheritable Class LastFlag5Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPointDraw_cbox
    End Function
End Class
