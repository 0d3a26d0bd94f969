Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
End Class
