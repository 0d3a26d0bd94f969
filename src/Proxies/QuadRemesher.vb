''' <summary>
''' Quad-remeshes a Brep into a Mesh through Mesh.QuadRemeshBrep. The parameters must already hold
''' any values set through QuadCountSetter and QuadRemeshSetterA to C, since they are read during
''' this call. The two-argument Remesh uses no guide curves. Invoke and the three-argument Remesh
''' are identical and pass guide curves, and how strongly those curves steer the mesh follows
''' GuideCurveInfluence.
''' </summary>
Friend NotInheritable Class QuadRemesher
    Friend Shared Function Remesh(brep As Rhino.Geometry.Brep, parameters As Rhino.Geometry.QuadRemeshParameters) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.QuadRemeshBrep(brep, parameters)
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, parameters As Rhino.Geometry.QuadRemeshParameters, guideCurves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.QuadRemeshBrep(brep, parameters, guideCurves)
    End Function
    Friend Shared Function Remesh(brep As Rhino.Geometry.Brep, parameters As Rhino.Geometry.QuadRemeshParameters, guideCurves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.QuadRemeshBrep(brep, parameters, guideCurves)
    End Function
End Class
