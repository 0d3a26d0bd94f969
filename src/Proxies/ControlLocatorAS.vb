''' <summary>
''' Returns the originLine_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAS
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.originLine_cbox
    End Function
End Class
