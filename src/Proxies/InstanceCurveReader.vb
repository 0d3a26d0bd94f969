''' <summary>
''' Returns a Last's CLt with a NurbsCurve return type, the same property InsoleTopSource returns as
''' a Curve.
''' </summary>
Friend NotInheritable Class InstanceCurveReader
    Friend Shared Function Read(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CLt
    End Function
End Class
