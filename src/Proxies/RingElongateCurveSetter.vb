''' <summary>
''' Stores a NURBS curve in the Insert's RingElongateCurve field.
''' </summary>
Friend NotInheritable Class RingElongateCurveSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.RingElongateCurve = value
    End Sub
End Class
