' Stand-in of the host's API (RhinoCommon): joining curves with the choice to keep their directions,
' which the vacuum form's guide merge (VacuumFormModule.MergeCurves) calls; joined as without it.
Namespace Rhino.Geometry

    Partial Public Class Curve
        Public Shared Function JoinCurves(inputCurves As IEnumerable(Of Curve), joinTolerance As Double, preserveDirection As Boolean) As Curve()
            Return JoinCurves(inputCurves, joinTolerance)
        End Function
    End Class

End Namespace
