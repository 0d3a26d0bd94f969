''' <summary>
''' Shifts geometry in place by x, y and z; the Boolean reports whether the move succeeded.
''' </summary>
Friend NotInheritable Class GeometryMover
    Friend Shared Function Translate(geometry As Rhino.Geometry.GeometryBase, x As Double, y As Double, z As Double) As Boolean
        Return geometry.Translate(x, y, z)
    End Function
End Class
