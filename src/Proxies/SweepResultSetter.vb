''' <summary>
''' Stores a sweep's Brep array on an Insert's SweepResult property.
''' </summary>
Friend NotInheritable Class SweepResultSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep())
        o.SweepResult = value
    End Sub
End Class
