''' <summary>
''' Returns the Last's BLH Brep, the same property that HeelBrepReader reads.
''' </summary>
Friend NotInheritable Class HalluxLayerReader
    Friend Shared Function GetLayer(o As Last) As Rhino.Geometry.Brep
        Return o.BLH
    End Function
End Class
