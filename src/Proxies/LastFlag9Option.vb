''' <summary>
''' Find returns the GrdCenterDraw_cbox CheckBox of the passed OptionsForm.
''' </summary>
Friend NotInheritable Class LastFlag9Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdCenterDraw_cbox
    End Function
End Class
