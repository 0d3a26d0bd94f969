''' <summary>
''' Returns the moldLine_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAV
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.moldLine_cbox
    End Function
End Class
