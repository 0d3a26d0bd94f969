''' <summary>
''' Stores a Brep into a Last's BLIATrimmedByOrthoticSubDBrep property.
''' </summary>
Friend NotInheritable Class SecondaryAltBrepWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthoticSubDBrep = value
    End Sub
End Class
