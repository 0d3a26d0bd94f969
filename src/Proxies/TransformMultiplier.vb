''' <summary>
''' Composes two transforms; applied to geometry, b acts first and then a.
''' </summary>
Friend NotInheritable Class TransformMultiplier
    Friend Shared Function Multiply(a As Rhino.Geometry.Transform, b As Rhino.Geometry.Transform) As Rhino.Geometry.Transform
        Return a * b
    End Function
End Class
