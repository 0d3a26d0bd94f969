''' <summary>
''' Stores the given Brep into the given Last's BL property.
''' </summary>
Friend NotInheritable Class qk
    Friend Shared Sub udl(o As Last, value As Rhino.Geometry.Brep)
        o.BL = value
    End Sub
End Class
