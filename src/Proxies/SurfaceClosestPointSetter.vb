''' <summary>
''' Finds the surface parameters closest to testPoint and writes them into the ByRef u and v
''' arguments. The Boolean result is False when no closest point was found, and then u and v should
''' not be used. All five methods call the same Surface.ClosestPoint, so any of them can be used
''' interchangeably and they differ only in name.
''' </summary>
Friend NotInheritable Class SurfaceClosestPointSetter
    Friend Shared Function Apply(surface As Rhino.Geometry.Surface, testPoint As Rhino.Geometry.Point3d, ByRef u As Double, ByRef v As Double) As Boolean
        Return surface.ClosestPoint(testPoint, u, v)
    End Function
    Friend Shared Function ClosestPoint(surface As Rhino.Geometry.Surface, testPoint As Rhino.Geometry.Point3d, ByRef u As Double, ByRef v As Double) As Boolean
        Return surface.ClosestPoint(testPoint, u, v)
    End Function
    Friend Shared Function Find(surface As Rhino.Geometry.Surface, testPoint As Rhino.Geometry.Point3d, ByRef u As Double, ByRef v As Double) As Boolean
        Return surface.ClosestPoint(testPoint, u, v)
    End Function
    Friend Shared Function Invoke(surface As Rhino.Geometry.Surface, testPoint As Rhino.Geometry.Point3d, ByRef u As Double, ByRef v As Double) As Boolean
        Return surface.ClosestPoint(testPoint, u, v)
    End Function
    Friend Shared Function uch(surface As Rhino.Geometry.Surface, testPoint As Rhino.Geometry.Point3d, ByRef u As Double, ByRef v As Double) As Boolean
        Return surface.ClosestPoint(testPoint, u, v)
    End Function
End Class
