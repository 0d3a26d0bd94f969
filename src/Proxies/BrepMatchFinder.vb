''' <summary>
''' Builds a NURBS surface through a network of curves with RhinoCommon's
''' NurbsSurface.CreateNetworkSurface, and both methods make the identical call. continuity sets how
''' the surface meets the edge curves. The three tolerances bound edge, interior and angle
''' deviation, and [error] carries back the library's status code for callers to inspect.
''' </summary>
Friend NotInheritable Class BrepMatchFinder
    Friend Shared Function CreateNetworkSurface(curves As IEnumerable(Of Rhino.Geometry.Curve), continuity As Integer, edgeTolerance As Double, interiorTolerance As Double, angleTolerance As Double, ByRef [error] As Integer) As Rhino.Geometry.NurbsSurface
        Return Rhino.Geometry.NurbsSurface.CreateNetworkSurface(curves, continuity, edgeTolerance, interiorTolerance, angleTolerance, [error])
    End Function
    Friend Shared Function Find(curves As IEnumerable(Of Rhino.Geometry.Curve), continuity As Integer, edgeTolerance As Double, interiorTolerance As Double, angleTolerance As Double, ByRef [error] As Integer) As Rhino.Geometry.NurbsSurface
        Return Rhino.Geometry.NurbsSurface.CreateNetworkSurface(curves, continuity, edgeTolerance, interiorTolerance, angleTolerance, [error])
    End Function
End Class
