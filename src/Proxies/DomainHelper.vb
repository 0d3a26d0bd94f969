Friend NotInheritable Class DomainHelper
    Friend Shared Function Mid(domain As Rhino.Geometry.Interval) As Double
        Return domain.Mid
    End Function
End Class
