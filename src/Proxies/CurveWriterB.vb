''' <summary>
''' SetCurve stores the given NURBS curve as the last's CLbm.
''' </summary>
Friend NotInheritable Class CurveWriterB
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLbm = value
    End Sub
End Class
