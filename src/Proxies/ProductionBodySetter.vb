''' <summary>
''' Assigns a Brep to SandalBody on the given Insert object.
''' </summary>
Friend NotInheritable Class ProductionBodySetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.SandalBody = value
    End Sub
End Class
