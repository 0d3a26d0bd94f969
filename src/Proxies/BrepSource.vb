''' <summary>
''' Returns the SandalTop brep held by an Insert, with no processing.
''' </summary>
Friend NotInheritable Class BrepSource
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.SandalTop
    End Function
End Class
