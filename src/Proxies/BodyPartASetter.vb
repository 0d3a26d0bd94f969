''' <summary>
''' Replaces the SandalSide Brep of an Insert, which BodyPartAGetter returns.
''' </summary>
Friend NotInheritable Class BodyPartASetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.SandalSide = value
    End Sub
End Class
