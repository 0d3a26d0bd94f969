Friend NotInheritable Class BottomSurfaceFactory
    ''' <summary>
    ''' Builds a surface that runs from the profile curve to the apex point through RhinoCommon's
    ''' CreateExtrusionToPoint.
    ''' </summary>
    Friend Shared Function Create(doc As Rhino.RhinoDoc, profile As Rhino.Geometry.Curve, apexPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Surface
        Return Rhino.Geometry.Surface.CreateExtrusionToPoint(profile, apexPoint)
    End Function
End Class
