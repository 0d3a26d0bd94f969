''' <summary>
''' Reads the RadiusSmooth value from the given DocumentSettings object.
''' </summary>
Friend NotInheritable Class SphereRadiusSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Double
        Return s.RadiusSmooth
    End Function
End Class
