''' <summary>
''' Returns the Brep held in a Bottom's OffsetBLB property.
''' </summary>
Friend NotInheritable Class InsoleSurfaceReader
    Friend Shared Function GetInsoleSurface(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBLB
    End Function
End Class
