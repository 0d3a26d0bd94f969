''' <summary>
''' Computes the cross product a × b through Vector3d.CrossProduct; the four functions differ only
''' by name. The result is perpendicular to both inputs and has zero length when they are parallel.
''' </summary>
Friend NotInheritable Class CrossProductCalculator
    ''' <summary>
    ''' Argument order matters: X axis × Y axis gives (0,0,1), while swapping them gives (0,0,−1).
    ''' </summary>
    Friend Shared Function Compute(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.CrossProduct(a, b)
    End Function
    Friend Shared Function Cross(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.CrossProduct(a, b)
    End Function
    Friend Shared Function uap(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.CrossProduct(a, b)
    End Function
    Friend Shared Function Calculate(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.CrossProduct(a, b)
    End Function
End Class
