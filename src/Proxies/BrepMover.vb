''' <summary>
''' Move and Translate both shift any geometry in place by the x, y and z offsets through
''' GeometryBase.Translate and return its success flag.
''' </summary>
Friend NotInheritable Class BrepMover
    Friend Shared Function Move(geometry As Rhino.Geometry.GeometryBase, x As Double, y As Double, z As Double) As Boolean
        Return geometry.Translate(x, y, z)
    End Function
    Friend Shared Function Translate(geometry As Rhino.Geometry.GeometryBase, x As Double, y As Double, z As Double) As Boolean
        Return geometry.Translate(x, y, z)
    End Function
End Class
