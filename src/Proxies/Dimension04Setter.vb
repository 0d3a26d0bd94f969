''' <summary>
''' Assign stores the linear dimension as the last's DCAStHeight.
''' </summary>
Friend NotInheritable Class Dimension04Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAStHeight = value
    End Sub
End Class
