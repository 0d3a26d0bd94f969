''' <summary>
''' SetCurve stores the given NURBS curve as the last's CLb.
''' </summary>
Friend NotInheritable Class CurveWriterA
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLb = value
    End Sub
End Class
