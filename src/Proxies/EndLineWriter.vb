''' <summary>
''' Stores a NURBS curve in an Insert's SandalFrontProfile property.
''' </summary>
Friend NotInheritable Class EndLineWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalFrontProfile = value
    End Sub
End Class
