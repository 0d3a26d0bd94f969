''' <summary>
''' Assigns a NURBS curve to PtHeel, which PtHeelGetter reads back.
''' </summary>
Friend NotInheritable Class PtHeelSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.PtHeel = value
    End Sub
End Class
