''' <summary>
''' Stores the given Brep into the Last's BLIASubDBrep property.
''' </summary>
Friend NotInheritable Class SubDWriterB
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIASubDBrep = value
    End Sub
End Class
