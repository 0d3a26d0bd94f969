''' <summary>
''' Assign stores the linear dimension as the last's DCAStWidth.
''' </summary>
Friend NotInheritable Class Dimension03Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAStWidth = value
    End Sub
End Class
