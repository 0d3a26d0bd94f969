''' <summary>
''' Stores the given Brep into the Last's BL property.
''' </summary>
Friend NotInheritable Class SubDSetterA
    Friend Shared Sub Apply(o As Last, brep As Rhino.Geometry.Brep)
        o.BL = brep
    End Sub
End Class
