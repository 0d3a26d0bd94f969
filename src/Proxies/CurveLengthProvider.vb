Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetValue(l As Last) As Double
        Return l.WedgeAngle
    End Function
End Class
