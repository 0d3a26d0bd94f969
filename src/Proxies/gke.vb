''' <summary>
''' Returns the Insert's DMmCSmCPInner linear dimension, paired with the setter in gkd.
''' </summary>
Friend NotInheritable Class gke
    Friend Shared Function ahqk(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmCPInner
    End Function
End Class
