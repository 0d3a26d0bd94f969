''' <summary>
''' SetCurve stores the given NURBS curve as the last's CDp.
''' </summary>
Friend NotInheritable Class CurveWriterF
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CDp = value
    End Sub
End Class
