''' <summary>
''' Returns the Label5 label control held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorK
    Friend Shared Function GetControl(ByVal f As OptionsForm) As Label
        Return f.Label5
    End Function
End Class
