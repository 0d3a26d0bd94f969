''' <summary>
''' Seven getters, each returning one of the Insert's numbered RingCurve NURBS curves. The class
''' suffix always matches the field number, so RingCurveSource6 returns RingCurve6. Each getter does
''' no work beyond the single field read.
''' </summary>
Friend NotInheritable Class RingCurveSource1
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve1
    End Function
End Class
Friend NotInheritable Class RingCurveSource2
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve2
    End Function
End Class
Friend NotInheritable Class RingCurveSource3
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve3
    End Function
End Class
''' <summary>
''' None of these getters checks the curve, so a field that holds Nothing is passed straight through
''' to the caller.
''' </summary>
Friend NotInheritable Class RingCurveSource5
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve5
    End Function
End Class
Friend NotInheritable Class RingCurveSource6
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve6
    End Function
End Class
Friend NotInheritable Class RingCurveSource7
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve7
    End Function
End Class
Friend NotInheritable Class RingCurveSource8
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.RingCurve8
    End Function
End Class
