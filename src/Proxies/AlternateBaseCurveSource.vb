''' <summary>
''' Hands back the Insert's A1CS NURBS curve; no computation is done here.
''' </summary>
Friend NotInheritable Class AlternateBaseCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A1CS
    End Function
End Class
