''' <summary>
''' Assign stores the linear dimension as the last's DToeSpring.
''' </summary>
Friend NotInheritable Class Dimension12Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DToeSpring = value
    End Sub
End Class
