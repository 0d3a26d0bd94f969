''' <summary>
''' Stores the given Brep into the Last's BLIATrimmedByOrthotic property.
''' </summary>
Friend NotInheritable Class SubDSetterD
    Friend Shared Sub Apply(o As Last, brep As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthotic = brep
    End Sub
End Class
