''' <summary>
''' Sets the Last's DMmMmc to the given linear dimension, overwriting the old value.
''' </summary>
Friend NotInheritable Class kiz
    Friend Shared Sub apny(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DMmMmc = value
    End Sub
End Class
