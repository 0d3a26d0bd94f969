Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetAngle(last As Last) As Double
        Return last.WedgeAngle
    End Function
End Class
