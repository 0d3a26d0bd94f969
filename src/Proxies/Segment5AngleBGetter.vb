''' <summary>
''' Exposes Segment5AngleB through a shared Invoke that fits a Func(Of Insert, Double).
''' </summary>
Friend NotInheritable Class Segment5AngleBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5AngleB
    End Function
End Class
