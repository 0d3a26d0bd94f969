''' <summary>
''' Compares two planes with Plane's = operator; no tolerance is applied here.
''' </summary>
Friend NotInheritable Class PlaneValidator
    Friend Shared Function Check(a As Rhino.Geometry.Plane, b As Rhino.Geometry.Plane) As Boolean
        Return a = b
    End Function
End Class
