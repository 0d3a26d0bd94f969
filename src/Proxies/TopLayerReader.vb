''' <summary>
''' Returns the last's BLT property, typed as a Brep, unchanged.
''' </summary>
Friend NotInheritable Class TopLayerReader
    Friend Shared Function GetLayer(o As Last) As Rhino.Geometry.Brep
        Return o.BLT
    End Function
End Class
