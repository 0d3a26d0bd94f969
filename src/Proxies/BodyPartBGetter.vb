''' <summary>
''' Returns the SandalBottom Brep of an Insert, the Brep that BodyPartBSetter replaces.
''' </summary>
Friend NotInheritable Class BodyPartBGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Brep
        Return o.SandalBottom
    End Function
End Class
