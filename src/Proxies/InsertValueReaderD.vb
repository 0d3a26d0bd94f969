''' <summary>
''' Returns PrintPrepOrthoticTiltAngle, as InsertTiltReader also does.
''' </summary>
Friend NotInheritable Class InsertValueReaderD
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.PrintPrepOrthoticTiltAngle
    End Function
End Class
