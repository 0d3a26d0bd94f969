''' <summary>
''' Returns the BLBSurface Surface of the given Last object.
''' </summary>
Friend NotInheritable Class PrimarySurfaceReader
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.Surface
        Return o.BLBSurface
    End Function
End Class
