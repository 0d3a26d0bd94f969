' Stand-in of the host's API (RhinoCommon): the members that AdjustMaterial, the print
' preparation, the exports and the options pages call and the stand-in did not yet have.
Namespace Rhino.Geometry
    Partial Public Class Brep
        ''' <summary>The underlying surfaces of the faces.</summary>
        Public ReadOnly Property Surfaces As Collections.BrepSurfaceList
            Get
                Return New Collections.BrepSurfaceList(m_faces.Select(Function(f) f.m_srf).ToList())
            End Get
        End Property
    End Class
End Namespace

Namespace Rhino.Geometry.Collections
    <Serializable>
    Partial Public Class BrepSurfaceList
        Inherits ObjectModel.ReadOnlyCollection(Of Surface)
        Friend Sub New(surfaces As IList(Of Surface))
            MyBase.New(surfaces)
        End Sub
    End Class
End Namespace
