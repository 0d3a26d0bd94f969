''' <summary>
''' Stores the given Brep into the Last's BLTrimmedByOrthotic property.
''' </summary>
Friend NotInheritable Class SubDSetterB
    Friend Shared Sub Apply(o As Last, brep As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthotic = brep
    End Sub
End Class
