''' <summary>
''' Looks up the id in the active document and returns the object's geometry as a Brep. It yields
''' Nothing when the id is absent or the geometry is not a Brep.
''' </summary>
Friend NotInheritable Class BrepFromId
    Friend Shared Function GetBrep(id As Guid) As Rhino.Geometry.Brep
        Return TryCast(Rhino.RhinoDoc.ActiveDoc.Objects.FindId(id)?.Geometry, Rhino.Geometry.Brep)
    End Function
End Class
