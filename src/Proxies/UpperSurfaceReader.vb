''' <summary>
''' Invoke and GetUpperSurface both return the last's BLB brep, so the two methods are
''' interchangeable.
''' </summary>
Friend NotInheritable Class UpperSurfaceReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
    Friend Shared Function GetUpperSurface(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
End Class
