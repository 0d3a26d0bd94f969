''' <summary>
''' Returns the settings' LayoutRotation as stored, with no unit conversion.
''' </summary>
Friend NotInheritable Class LayoutRotationSource
    Friend Shared Function GetAngle(s As DocumentSettings) As Double
        Return s.LayoutRotation
    End Function
End Class
