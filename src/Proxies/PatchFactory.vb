''' <summary>
''' Makes the same Brep.CreatePatch call as PatchBuilder, so either can serve a caller.
''' </summary>
Friend NotInheritable Class PatchFactory
    Friend Shared Function CreatePatch(geometry As IEnumerable(Of Rhino.Geometry.GeometryBase), startingSurface As Rhino.Geometry.Surface, tolerance As Double) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreatePatch(geometry, startingSurface, tolerance)
    End Function
End Class
