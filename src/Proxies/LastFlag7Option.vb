''' <summary>
''' Find returns GrdMidpointDraw_cbox from the given OptionsForm instance.
''' </summary>
Friend NotInheritable Class LastFlag7Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdMidpointDraw_cbox
    End Function
End Class
