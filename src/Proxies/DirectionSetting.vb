''' <summary>
''' Returns the Direction flag held in the given DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DirectionSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.Direction
    End Function
End Class
