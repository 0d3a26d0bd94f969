''' <summary>
''' Returns the GrdQuadrantDraw_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAL
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdQuadrantDraw_cbox
    End Function
End Class
