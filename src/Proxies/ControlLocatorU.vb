''' <summary>
''' Returns the GrdTangentDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorU
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTangentDraw_cbox
    End Function
End Class
