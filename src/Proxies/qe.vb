''' <summary>
''' Stores the given Brep into the Last's BLTrimmedByOrthotic property.
''' </summary>
Friend NotInheritable Class qe
    Friend Shared Sub ucz(o As Last, value As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthotic = value
    End Sub
End Class
