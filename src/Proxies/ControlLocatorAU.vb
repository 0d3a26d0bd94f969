''' <summary>
''' Returns the moldPathLine_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAU
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.moldPathLine_cbox
    End Function
End Class
