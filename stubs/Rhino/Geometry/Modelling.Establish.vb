' Stand-in of the host's API (RhinoCommon): the modelling calls Establish makes on a picked mesh and
' the last's reference curve. Modelling only the CAD system can do: no result here.
Namespace Rhino.Geometry
    Partial Public Class Mesh
        ''' <summary>Polygon reduction is modelling the CAD system does: the mesh stays as it is.</summary>
        Public Function Reduce(desiredPolygonCount As Integer, allowDistortion As Boolean, accuracy As Integer, normalizeSize As Boolean, threaded As Boolean) As Boolean
            Return False
        End Function
    End Class

    Partial Public Class Brep
        ''' <summary>Turning a mesh into a brep is modelling the CAD system does: no brep.</summary>
        Public Shared Function CreateFromMesh(mesh As Mesh, trimmedTriangles As Boolean) As Brep
            Return Nothing
        End Function
    End Class
End Namespace

