''' <summary>
''' SideCurveSource1, 2 and 3 return the Insert's SideCurve1, SideCurve2 and SideCurve3. The results
''' are typed as general Curve rather than NurbsCurve, so a caller that needs NURBS data must
''' convert them itself.
''' </summary>
Friend NotInheritable Class SideCurveSource1
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.SideCurve1
    End Function
End Class
Friend NotInheritable Class SideCurveSource2
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.SideCurve2
    End Function
End Class
Friend NotInheritable Class SideCurveSource3
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.SideCurve3
    End Function
End Class
