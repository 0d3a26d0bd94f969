''' <summary>
''' Returns the CLb NURBS curve of a Last; all five functions read that one member, so GetOutline
''' and OutlineCurve give the same result as Collect.
''' </summary>
Friend NotInheritable Class CurveCollector
    Friend Shared Function Collect(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
    Friend Shared Function GetOutline(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
    Friend Shared Function OutlineCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
    Friend Shared Function usd(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
End Class
