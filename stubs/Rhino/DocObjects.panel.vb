' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.DocObjects.Tables: adding a sphere.
Namespace Rhino.DocObjects.Tables

    Public Partial Class ObjectTable
        ''' <summary>The sphere is kept as the stand-in's Brep of it; like the host, an invalid sphere adds nothing.</summary>
        Public Function AddSphere(sphere As Rhino.Geometry.Sphere) As Guid
            If Not sphere.IsValid Then Return Guid.Empty
            Return Add(sphere.ToBrep(), Nothing)
        End Function
    End Class

End Namespace
