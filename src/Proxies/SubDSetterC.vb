''' <summary>
''' Stores the given Brep into the Last's BLIA property.
''' </summary>
Friend NotInheritable Class SubDSetterC
    Friend Shared Sub Apply(o As Last, brep As Rhino.Geometry.Brep)
        o.BLIA = brep
    End Sub
End Class
