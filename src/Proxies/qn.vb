''' <summary>
''' Stores the given Brep into the given Last's BLIA property.
''' </summary>
Friend NotInheritable Class qn
    Friend Shared Sub udr(o As Last, value As Rhino.Geometry.Brep)
        o.BLIA = value
    End Sub
End Class
