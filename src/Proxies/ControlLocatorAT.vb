''' <summary>
''' Returns the centerLine_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAT
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.centerLine_cbox
    End Function
End Class
