''' <summary>
''' Reads CLb from a Last as a NurbsCurve, or SandalTopEdge from an Insert.
''' </summary>
Friend NotInheritable Class OutlineCurveReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalTopEdge
    End Function
End Class
