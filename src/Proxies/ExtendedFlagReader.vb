Friend NotInheritable Class ExtendedFlagReader
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ISCLbxyEditingFromWedgeAngle
    End Function
End Class
