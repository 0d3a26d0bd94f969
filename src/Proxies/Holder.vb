Friend NotInheritable Class Holder118
    Friend Shared Function ancc(points As IEnumerable(Of Rhino.Geometry.Point3d)) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateControlPointCurve(points)
    End Function
End Class
Friend NotInheritable Class Holder143
    Friend Shared Function DivideParameters(curve As Rhino.Geometry.Curve, segmentCount As Integer, includeEnds As Boolean) As Double()
        Return curve.DivideByCount(segmentCount, includeEnds)
    End Function
End Class
Friend NotInheritable Class Holder151
    Friend Shared Function Evaluate(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.Multiply(a, b)
    End Function
End Class
Friend NotInheritable Class Holder086
    Friend Shared Function GetGeometry(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CLb
    End Function
End Class
Friend NotInheritable Class Holder492
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.IsCLbxyEditingUpsideDown
    End Function
End Class
Friend NotInheritable Class Holder533
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.InPlaneEditing
    End Function
End Class

Friend NotInheritable Class Holder079
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASTCmp
    End Function
End Class

Friend NotInheritable Class Holder077
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASTCma
    End Function
End Class
Friend NotInheritable Class Holder543
    Friend Shared Function Trim(curve As Rhino.Geometry.Curve, domain As Rhino.Geometry.Interval) As Rhino.Geometry.Curve
        Return curve.Trim(domain)
    End Function
End Class
Friend NotInheritable Class Holder114
    Friend Shared Function Build(startPoint As Rhino.Geometry.Point3d, endPoint As Rhino.Geometry.Point3d, direction As Rhino.Geometry.Vector3d, lengthFactor As Double) As Rhino.Geometry.NurbsCurve
        Return BrepOperations.BuildCurveFromPlane(startPoint, endPoint, direction, lengthFactor)
    End Function
End Class
