''' <summary>
''' Returns the GrdEllipseDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAJ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdEllipseDraw_opt
    End Function
End Class
