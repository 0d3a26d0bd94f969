''' <summary>
''' Returns the ThirteenthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBL
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.ThirteenthCheckBox
    End Function
End Class
