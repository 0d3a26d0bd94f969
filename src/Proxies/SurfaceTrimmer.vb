''' <summary>
''' Computes the surface frame at (u, v) into the ByRef plane and returns False on failure.
''' </summary>
Friend NotInheritable Class SurfaceTrimmer
    Friend Shared Function FrameAt(surface As Rhino.Geometry.Surface, u As Double, v As Double, ByRef frame As Rhino.Geometry.Plane) As Boolean
        Return surface.FrameAt(u, v, frame)
    End Function
End Class
