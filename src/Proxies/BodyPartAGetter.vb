''' <summary>
''' Returns the SandalSide Brep of an Insert, the Brep that BodyPartASetter replaces.
''' </summary>
Friend NotInheritable Class BodyPartAGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Brep
        Return o.SandalSide
    End Function
End Class
