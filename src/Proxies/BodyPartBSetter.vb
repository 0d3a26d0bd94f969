''' <summary>
''' Replaces the SandalBottom Brep of an Insert, which BodyPartBGetter returns.
''' </summary>
Friend NotInheritable Class BodyPartBSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.SandalBottom = value
    End Sub
End Class
