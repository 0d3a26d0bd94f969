''' <summary>
''' SetCurve stores the given NURBS curve as the last's CLbl.
''' </summary>
Friend NotInheritable Class CurveWriterC
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLbl = value
    End Sub
End Class
