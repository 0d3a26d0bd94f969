''' <summary>
''' GetValue and GetOuterCurve both return the Bottom's CSB NURBS curve, unchanged, despite the
''' class name.
''' </summary>
Friend NotInheritable Class ObjectNameReader
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSB
    End Function
    Friend Shared Function GetOuterCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSB
    End Function
End Class
