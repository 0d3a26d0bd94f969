''' <summary>
''' Returns the TwelfthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBK
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.TwelfthCheckBox
    End Function
End Class
