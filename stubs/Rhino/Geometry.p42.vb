' Stand-in for RhinoCommon (Rhino.Geometry): members the joint, pin and shoe-part commands call.
Namespace Rhino.Geometry

    Partial Public Class BrepFace
        ''' <summary>The face as a Brep of its own: here its untrimmed surface.</summary>
        Public Function DuplicateFace(duplicateMeshes As Boolean) As Brep
            Return Brep.CreateFromSurface(m_srf)
        End Function
    End Class

    Partial Public Class Curve
        ''' <summary>Joins as the two-argument join does; the stand-in keeps each piece's direction either way.</summary>
        Public Shared Function JoinCurves(inputCurves As IEnumerable(Of Curve), joinTolerance As Double, preserveDirection As Boolean) As Curve()
            Return JoinCurves(inputCurves, joinTolerance)
        End Function
    End Class

End Namespace
