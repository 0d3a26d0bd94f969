' Stand-in for RhinoCommon (Rhino.Geometry): members the joint, pin and shoe-part commands call.
Namespace Rhino.Geometry

    Partial Public Class BrepFace
        ''' <summary>The face as a Brep of its own: here its untrimmed surface.</summary>
        Public Function DuplicateFace(duplicateMeshes As Boolean) As Brep
            Return Brep.CreateFromSurface(m_srf)
        End Function
    End Class

End Namespace
