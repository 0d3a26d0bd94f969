''' <summary>
''' SetCurve stores the given NURBS curve as the last's CLt.
''' </summary>
Friend NotInheritable Class CurveWriterE
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLt = value
    End Sub
End Class
