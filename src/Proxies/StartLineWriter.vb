''' <summary>
''' Assigns a NurbsCurve to the Insert's SandalBackProfile, replacing the old one.
''' </summary>
Friend NotInheritable Class StartLineWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBackProfile = value
    End Sub
End Class
