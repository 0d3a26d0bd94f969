''' <summary>
''' Returns the GrdPolylineDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBQ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdPolylineDraw_opt
    End Function
End Class
