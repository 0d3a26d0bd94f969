''' <summary>
''' Passes the geometry to the given SpaceMorph's Morph method and returns its Boolean result.
''' </summary>
Friend NotInheritable Class SpaceMorphApplier
    Friend Shared Function Morph(spaceMorph As Rhino.Geometry.SpaceMorph, geometry As Rhino.Geometry.GeometryBase) As Boolean
        Return spaceMorph.Morph(geometry)
    End Function
End Class
