''' <summary>
''' wgw stores the value into the last's SagittalDistanceFromMPJ1SMult property.
''' </summary>
Friend NotInheritable Class CurveTagSetter
    Friend Shared Sub wgw(l As Last, value As Double)
        l.SagittalDistanceFromMPJ1SMult = value
    End Sub
End Class
