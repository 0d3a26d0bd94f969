''' <summary>
''' Reads TopEdge, the curve OutlineWriter sets on an Insert.
''' </summary>
Friend NotInheritable Class OutlineReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
End Class
