''' <summary>
''' Returns DocumentSettings' ISCLbxyEditingFromWedgeAngle as Object, so callers must convert it
''' before use.
''' </summary>
Friend NotInheritable Class RotationFlagReader
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.ISCLbxyEditingFromWedgeAngle
    End Function
End Class
