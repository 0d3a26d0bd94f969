''' <summary>
''' Assigns an angular dimension to the last's DDorsalAngleAtIP property.
''' </summary>
Friend NotInheritable Class ValueDimensionWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DDorsalAngleAtIP = value
    End Sub
End Class
