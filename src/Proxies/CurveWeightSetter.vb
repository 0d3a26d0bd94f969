''' <summary>
''' whi writes SagittalDistanceFromMPJ1S, which is a different property from the one whg reads.
''' </summary>
Friend NotInheritable Class CurveWeightSetter
    Friend Shared Sub whi(l As Last, value As Double)
        l.SagittalDistanceFromMPJ1S = value
    End Sub
End Class
