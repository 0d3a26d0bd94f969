''' <summary>
''' whg reads SagittalDistanceFromMPJ1SMult, the same property that CurveTagSetter.wgw writes.
''' </summary>
Friend NotInheritable Class CurveWeightReader
    Friend Shared Function whg(l As Last) As Double
        Return l.SagittalDistanceFromMPJ1SMult
    End Function
End Class
