''' <summary>
''' Returns the Last's BLH Brep, the same property that HalluxLayerReader reads.
''' </summary>
Friend NotInheritable Class HeelBrepReader
    Friend Shared Function GetHeel(o As Last) As Rhino.Geometry.Brep
        Return o.BLH
    End Function
End Class
