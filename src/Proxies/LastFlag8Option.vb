''' <summary>
''' Find returns GrdIntersectionDraw_cbox from the OptionsForm as a CheckBox.
''' </summary>
Friend NotInheritable Class LastFlag8Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdIntersectionDraw_cbox
    End Function
End Class
