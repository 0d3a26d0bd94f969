''' <summary>
''' Returns the SandalTopProfile NURBS curve held by the given Insert, unchanged.
''' </summary>
Friend NotInheritable Class InstanceIdProvider
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalTopProfile
    End Function
End Class
