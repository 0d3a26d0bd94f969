''' <summary>
''' Returns a Last's CLt as a Curve; InstanceCurveReader returns the same property with a NurbsCurve
''' return type.
''' </summary>
Friend NotInheritable Class InsoleTopSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLt
    End Function
End Class
