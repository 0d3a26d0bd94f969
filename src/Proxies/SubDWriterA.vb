''' <summary>
''' Stores the given Brep into the Last's BLSubDBrep property.
''' </summary>
Friend NotInheritable Class SubDWriterA
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLSubDBrep = value
    End Sub
End Class
