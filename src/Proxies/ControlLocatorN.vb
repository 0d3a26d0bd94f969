''' <summary>
''' Returns the GrdPoint_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorN
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPoint_cbox
    End Function
End Class
