''' <summary>
''' Stores a Brep into the BLIASubDBrep property of a Last.
''' </summary>
Friend NotInheritable Class SecondaryBrepWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.Brep)
        o.BLIASubDBrep = value
    End Sub
End Class
