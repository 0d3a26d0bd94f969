''' <summary>
''' Returns the GrdIntersectionDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorZ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdIntersectionDraw_cbox
    End Function
End Class
