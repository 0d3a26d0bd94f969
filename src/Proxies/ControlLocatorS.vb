''' <summary>
''' Returns the GrdVertex_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorS
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdVertex_cbox
    End Function
End Class
