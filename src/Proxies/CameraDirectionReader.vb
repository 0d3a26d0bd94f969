''' <summary>
''' Returns the viewport's CameraDirection; Vector3d is a structure, so callers get a copy.
''' </summary>
Friend NotInheritable Class CameraDirectionReader
    Friend Shared Function GetDirection(viewport As Rhino.Display.RhinoViewport) As Rhino.Geometry.Vector3d
        Return viewport.CameraDirection
    End Function
End Class
