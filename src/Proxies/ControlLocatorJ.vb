''' <summary>
''' Returns the Label4 label control held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorJ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As Label
        Return f.Label4
    End Function
End Class
