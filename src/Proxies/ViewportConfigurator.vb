''' <summary>
''' Three members that each turn the viewport into a plan view of the plane given by planeOrigin,
''' planeXaxis and planeYaxis through SetToPlanView, and return its success flag. When
''' setConstructionPlane is True, that plane also becomes the viewport's construction plane. For
''' example, origin (0,0,0) with axes (1,0,0) and (0,1,0) looks straight down on the world XY plane.
''' </summary>
Friend NotInheritable Class ViewportConfigurator
    Friend Shared Function SetCamera(viewport As Rhino.Display.RhinoViewport, planeOrigin As Rhino.Geometry.Point3d, planeXaxis As Rhino.Geometry.Vector3d, planeYaxis As Rhino.Geometry.Vector3d, setConstructionPlane As Boolean) As Boolean
        Return viewport.SetToPlanView(planeOrigin, planeXaxis, planeYaxis, setConstructionPlane)
    End Function
    Friend Shared Function Configure(viewport As Rhino.Display.RhinoViewport, planeOrigin As Rhino.Geometry.Point3d, planeXaxis As Rhino.Geometry.Vector3d, planeYaxis As Rhino.Geometry.Vector3d, setConstructionPlane As Boolean) As Boolean
        Return viewport.SetToPlanView(planeOrigin, planeXaxis, planeYaxis, setConstructionPlane)
    End Function
    Friend Shared Function Orient(viewport As Rhino.Display.RhinoViewport, planeOrigin As Rhino.Geometry.Point3d, planeXaxis As Rhino.Geometry.Vector3d, planeYaxis As Rhino.Geometry.Vector3d, setConstructionPlane As Boolean) As Boolean
        Return viewport.SetToPlanView(planeOrigin, planeXaxis, planeYaxis, setConstructionPlane)
    End Function
End Class
