''' <summary>
''' Replaces the SandalTop Brep of an Insert, which BodyPartCGetter returns.
''' </summary>
Friend NotInheritable Class BodyPartCSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.SandalTop = value
    End Sub
End Class
