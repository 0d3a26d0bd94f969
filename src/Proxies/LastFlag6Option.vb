''' <summary>
''' Find returns GrdNearDraw_cbox from the OptionsForm; f must not be Nothing.
''' </summary>
Friend NotInheritable Class LastFlag6Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdNearDraw_cbox
    End Function
End Class
