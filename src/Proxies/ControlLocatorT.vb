''' <summary>
''' Returns the GrdQuadrant_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorT
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdQuadrant_cbox
    End Function
End Class
