''' <summary>
''' Returns PrintAngle, the same value InsertRotationReader returns.
''' </summary>
Friend NotInheritable Class InsertValueReaderF
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.PrintAngle
    End Function
End Class
