''' <summary>
''' Returns the GrdPerpen_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAB
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPerpen_cbox
    End Function
End Class
