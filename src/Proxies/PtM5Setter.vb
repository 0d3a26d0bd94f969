''' <summary>
''' Assigns a NURBS curve to PtM5, which PtM5Getter reads back.
''' </summary>
Friend NotInheritable Class PtM5Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.PtM5 = value
    End Sub
End Class
