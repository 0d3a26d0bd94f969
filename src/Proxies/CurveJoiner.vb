Friend NotInheritable Class CurveJoiner
    Friend Shared Function Create(periodic As Boolean, degree As Integer, points As IEnumerable(Of Rhino.Geometry.Point3d)) As Rhino.Geometry.NurbsCurve
        Return Rhino.Geometry.NurbsCurve.Create(periodic, degree, points)
    End Function
End Class
