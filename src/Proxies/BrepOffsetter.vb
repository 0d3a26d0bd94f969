''' <summary>
''' Three identical wrappers over RhinoCommon's Brep.CreateOffsetBrep that offset a brep by distance
''' and return the offset pieces. With solid True, the original and the offset are joined into a
''' solid. The blend and wall pieces come back in the two ByRef arrays, which the caller must
''' declare even if unused.
''' </summary>
Friend NotInheritable Class BrepOffsetter
    Friend Shared Function CreateOffset(brep As Rhino.Geometry.Brep, distance As Double, solid As Boolean, extend As Boolean, tolerance As Double, ByRef outBlends As Rhino.Geometry.Brep(), ByRef outWalls As Rhino.Geometry.Brep()) As Rhino.Geometry.Brep()
        ' The sign of distance picks the side relative to the face normals, so 2.0 offsets along
        ' them and -2.0 the other way.
        Return Rhino.Geometry.Brep.CreateOffsetBrep(brep, distance, solid, extend, tolerance, outBlends, outWalls)
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, distance As Double, solid As Boolean, extend As Boolean, tolerance As Double, ByRef outBlends As Rhino.Geometry.Brep(), ByRef outWalls As Rhino.Geometry.Brep()) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateOffsetBrep(brep, distance, solid, extend, tolerance, outBlends, outWalls)
    End Function
    Friend Shared Function umv(brep As Rhino.Geometry.Brep, distance As Double, solid As Boolean, extend As Boolean, tolerance As Double, ByRef outBlends As Rhino.Geometry.Brep(), ByRef outWalls As Rhino.Geometry.Brep()) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateOffsetBrep(brep, distance, solid, extend, tolerance, outBlends, outWalls)
    End Function
End Class
