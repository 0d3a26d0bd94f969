Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
    Friend Shared Function GetValue(l As Last) As Double
        Return l.WedgeAngle
    End Function
End Class
