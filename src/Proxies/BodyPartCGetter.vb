''' <summary>
''' Returns the SandalTop Brep of an Insert, the Brep that BodyPartCSetter replaces.
''' </summary>
Friend NotInheritable Class BodyPartCGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Brep
        Return o.SandalTop
    End Function
End Class
