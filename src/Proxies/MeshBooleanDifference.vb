''' <summary>
''' Subtracts the meshes in secondSet from those in firstSet using the given options, writes the
''' status back through the ByRef result, and returns the resulting mesh array.
''' </summary>
Friend NotInheritable Class MeshBooleanDifference
    Friend Shared Function Compute(firstSet As IEnumerable(Of Rhino.Geometry.Mesh), secondSet As IEnumerable(Of Rhino.Geometry.Mesh), options As Rhino.Geometry.MeshBooleanOptions, ByRef result As Rhino.Commands.Result) As Rhino.Geometry.Mesh()
        Return Rhino.Geometry.Mesh.CreateBooleanDifference(firstSet, secondSet, options, result)
    End Function
End Class
