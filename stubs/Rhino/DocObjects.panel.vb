' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.DocObjects.Tables: adding a sphere.
Namespace Rhino.DocObjects.Tables

    Public Partial Class ObjectTable
        ''' <summary>The sphere is kept as the stand-in's Brep of it.</summary>
        Public Function AddSphere(sphere As Rhino.Geometry.Sphere) As Guid
            Return Add(sphere.ToBrep(), Nothing)
        End Function
    End Class

End Namespace
