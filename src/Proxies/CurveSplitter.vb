Friend NotInheritable Class CurveSplitter
    Friend Shared Function SplitAt(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Curve()
        Return curve.Split(t)
    End Function
End Class
Friend NotInheritable Class CurveSplitter2
    Friend Shared Function Split(curve As Rhino.Geometry.Curve, t As IEnumerable(Of Double)) As Rhino.Geometry.Curve()
        Return curve.Split(t)
    End Function
End Class
